Imports System.Data.OleDb

Partial Public Class DB등록
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Holds the rows returned by the web service lookup for the current web ID; it is replaced on
	''' each lookup.
	''' </summary>
	Dim dlw As DataTable
	''' <summary>
	''' Holds the 거래처 rows that match both the customer code and the business number shown on the
	''' form.
	''' </summary>
	Dim table As DataTable
	''' <summary>
	''' Set to True only at the end of l거래처정보세팅, after every field has been filled.
	''' </summary>
	Dim g_init As Boolean
	''' <summary>
	''' arrID, arrCB, arrNUD and arrDTP hold the tracked TextBox, ComboBox, NumericUpDown and DateTimePicker
	''' controls.
	''' </summary>
	Dim arrID As New ArrayList
	Dim arrCB As New ArrayList
	Dim arrNUD As New ArrayList
	Dim arrDTP As New ArrayList
	''' <summary>
	''' g_arrOri_IDs, g_arrOri_cb, g_arrOri_nud and g_arrOri_dtp hold the earlier values of those controls, at the same indexes. Each
	''' pair must be the same length, or the comparison loops index past the end.
	''' </summary>
	Dim g_arrOri_IDs As ArrayList
	Dim g_arrOri_cb As ArrayList
	Dim g_arrOri_nud As ArrayList
	Dim g_arrOri_dtp As ArrayList

	''' <summary>
	''' Compares each tracked control with its saved value and builds one change string. For
	''' example, TextBox tbA going from "1" to "2" adds "tbA 1 → 2,".
	''' </summary>
	Private Sub 수정전표기록(ByVal a As OleDbConnection)
		Dim i As Integer, s As String = ""

		For i = 0 To arrID.Count - 1
			If g_arrOri_IDs(i) <> CType(arrID(i), TextBox).Text Then
				s &= "" & CType(arrID(i), TextBox).Name & " " & g_arrOri_IDs(i) & " → " & CType(arrID(i), TextBox).Text & ","
			End If
		Next
		For i = 0 To arrCB.Count - 1
			If g_arrOri_cb(i) <> CType(arrCB(i), ComboBox).Text Then
				s &= "" & CType(arrCB(i), ComboBox).Name & " " & g_arrOri_cb(i) & " → " & CType(arrCB(i), ComboBox).Text & ","
			End If
		Next
		For i = 0 To arrNUD.Count - 1
			If g_arrOri_nud(i) <> CType(arrNUD(i), NumericUpDown).Value Then
				s &= "" & CType(arrNUD(i), NumericUpDown).Name & " " & g_arrOri_nud(i) & " → " & CType(arrNUD(i), NumericUpDown).Value & ","
			End If
		Next
		For i = 0 To arrDTP.Count - 1
			' Dates are compared as util.DTOC text, so the saved values must be stored in that
			' same text form.
			If g_arrOri_dtp(i) <> util.DTOC(CType(arrDTP(i), DateTimePicker).Value) Then
				s &= "" & CType(arrDTP(i), DateTimePicker).Name & " " & g_arrOri_dtp(i) & " → " & util.DTOC(CType(arrDTP(i), DateTimePicker).Value) & ","
			End If
		Next

		' When nothing changed, nothing is reported and no log is written.
		If s.Trim.Length = 0 Then Exit Sub
		F에러리포트("수정전표기록 : " + s, "수정전표기록위치", False)
		' The same change string is reported and then written to the edit log under the current
		' customer code.
		DB등록_수정로그_전표기록(s, a, p거래처코드)

	End Sub

	Private Sub l거래처정보세팅(ByVal a As OleDbConnection)
		Dim b As OleDbDataAdapter, s As String = ""

		'WS 급
		Dim c As DataRow
		' The selected web-account row is taken by the combo's SelectedIndex. A row without a web
		' URL only supplies its 연번.
		If cb특수업종웹아이디.Items.Count > 0 Then
			c = dlv.Rows(cb특수업종웹아이디.SelectedIndex)
			If NullToStr(c("웹url")).Trim.Length > 0 Then
				dln = c("연번")
				tb특수업종웹아이디.Text = NullToStr(c("웹ID"))
				nud웹사용자수.Value = NullToNum(c("웹사용자수"))
				nud웹주문수.Value = NullToNum(c("웹주문수"))
				Dim 특수업종 As Integer = Convert.ToInt32(NullToNum(c("특수업종")))
				' The stored 특수업종 value is 1-based. A value of 1 selects the first item, and 0
				' gives index -1.
				cb특수업종.SelectedIndex = 특수업종 - 1
			Else
				dln = c("연번")
			End If
			c = Nothing
		End If

		' Falls back to the first web-account row when no 연번 was taken. This is the only place
		' that sets dlq.
		If dln = 0 And dlv.Rows.Count > 0 Then
			With dlv.Rows(0)
				dlq = NullToStr(.Item("웹ID")).Trim
				dln = .Item("연번")
				tb특수업종웹아이디.Text = NullToStr(.Item("웹ID"))
				nud웹사용자수.Value = NullToNum(.Item("웹사용자수"))
				nud웹주문수.Value = NullToNum(.Item("웹주문수"))
				Dim 특수업종 As Integer = Convert.ToInt32(NullToNum(.Item("특수업종")))
				cb특수업종.SelectedIndex = 특수업종 - 1
			End With
		End If

		' Shows code, selected 연번 and row count, e.g. "[ C001 ] DB선택 3 Max 5".
		gb거래처정보.Text = "[ " + p거래처코드 + " ] DB선택 " + dln.ToString + " Max " + dlv.Rows.Count.ToString + ""
		'WEBID 정보
		dlo = ""
		' Cleared so that the previous customer's web ID and database name do not carry over when
		' no lookup runs.
		dlr = ""

		tbWEBID.Text = ""
		tbWEBID상호.Text = ""
		tbWEBID사업번호.Text = ""
		tbWEBID데이타소스.Text = ""
		tbWEBID데이타베이스.Text = ""
		tbWEBIDDB아이디.Text = ""
		tbWEBIDDB패스워드.Text = ""
		tbWEBID등록.Text = ""
		tbWEBID최근접속.Text = ""
		ckWEBID활성.Checked = False

		gbWEBID정보.Text = "WEBID 정보"

		bt웹적용.Text = "WEB 적용"

		If dlq.Length > 0 Then

			dlw = New DataTable

			Dim WS = New peltefen80_1443_WS_shop.WS_Shop
			' Single quotes in the web ID are doubled before it is placed in the WHERE text.
			dlw = WS.WBINF("WHERE WEB사용자ID='" + dlq.Replace("'", "''") + "'")

			If dlw.Rows.Count > 0 Then
				bt웹적용.Text = "적용"
				dlo = dlq

				With dlw.Rows(0)
					' The upper-cased web database name is kept to pick the matching 거래처 row
					' below.
					dlr = NullToStr(.Item("WEB데이타베이스")).ToUpper
					tbWEBID.Text = NullToStr(.Item("WEB사용자ID")).ToUpper
					tbWEBID상호.Text = NullToStr(.Item("상호"))
					tbWEBID사업번호.Text = NullToStr(.Item("사업자번호"))
					tbWEBID데이타소스.Text = NullToStr(.Item("WEB데이타소스")).ToUpper
					tbWEBID데이타베이스.Text = dlr
					tbWEBIDDB아이디.Text = NullToStr(.Item("WEBID")).ToUpper
					tbWEBIDDB패스워드.Text = NullToStr(.Item("WEBPWD")).ToUpper
					tbWEBID등록.Text = NullToStr(.Item("등록일자"))
					tbWEBID최근접속.Text = NullToStr(.Item("최근접속일자"))
					ckWEBID활성.Checked = BooIF(NullToStr(.Item("활성")), "TRUE", "FALSE")
				End With
			End If

			gbWEBID정보.Text = "[ " + dlo + " ] WEBID 정보 " + "( " + dlw.Rows.Count.ToString + " 건 )"
		End If
		'DB호스팅 정보 세팅
		tb호스팅DB이름.Text = ""
		tb호스팅ID.Text = ""
		tb호스팅PWD.Text = ""
		tb호스팅상호.Text = ""
		tb호스팅사업번호.Text = ""
		tb호스팅입금액.Text = ""
		tb호스팅비고.Text = ""
		nud호스팅사용자수.Value = 0
		dtp호스팅시작일.Value = Today
		dtp호스팅종료일.Value = Today
		tb호스팅최초등록.Text = ""
		tb호스팅등록.Text = ""
		tb호스팅승인자.Text = ""
		'
		s = "SELECT * FROM  거래처 where 거래처코드=? and 사업자번호=?"
		b = New OleDbDataAdapter(s, a)
		b.SelectCommand.Parameters.AddWithValue("@거래처코드", CStr(p거래처코드) & "")
		b.SelectCommand.Parameters.AddWithValue("@사업자번호", tb거래처사업번호.Text)
		table = New DataTable
		b.Fill(table)
		' The connection is closed after the fill, so callers that use a again must reopen it.
		a.Close()

		For dll = 0 To table.Rows.Count - 1
			With table.Rows(dll)
				' dlr is already upper-cased. The row's DB명 is trimmed and upper-cased, so the
				' match ignores case.
				If dlr = NullToStr(.Item("DB명")).Trim.ToUpper Then
					dlp = .Item("연번")

					tb호스팅DB이름.Text = NullToStr(.Item("DB명")).ToUpper
					cb호스팅DB서버.Text = NullToStr(.Item("DB서버")).ToUpper
					tb호스팅ID.Text = NullToStr(.Item("DB아이디")).ToUpper
					tb호스팅PWD.Text = NullToStr(.Item("DB패스워드"))
					tb호스팅상호.Text = NullToStr(.Item("상호"))
					tb호스팅사업번호.Text = NullToStr(.Item("사업자번호"))
					tb호스팅입금액.Text = NullToNum(.Item("입금액"))
					tb호스팅비고.Text = NullToStr(.Item("비고"))
					tb호스팅승인자.Text = NullToStr(.Item("승인자"))
					nud호스팅사용자수.Value = NullToNum(.Item("사용자수"))
					dlt = NullToStr(.Item("계약시작일"))
					dlu = NullToStr(.Item("계약종료일"))
					dtp호스팅시작일.Value = CTOD(dlt)
					dtp호스팅종료일.Value = CTOD(dlu)
					tb호스팅최초등록.Text = NullToStr(.Item("최초등록일"))
					tb호스팅등록.Text = NullToStr(.Item("등록일자"))
					Exit For
				End If
			End With
		Next

		' When no row matched the web database, the first row is shown instead. This path leaves
		' 승인자 and the letter case untouched.
		If dlp = 0 And table.Rows.Count > 0 Then
			With table.Rows(0)
				cb호스팅DB서버.Text = NullToStr(.Item("DB서버"))
				dlp = .Item("연번")
				tb호스팅DB이름.Text = NullToStr(.Item("DB명"))
				tb호스팅ID.Text = NullToStr(.Item("DB아이디"))
				tb호스팅PWD.Text = NullToStr(.Item("DB패스워드"))
				tb호스팅상호.Text = NullToStr(.Item("상호"))
				tb호스팅사업번호.Text = NullToStr(.Item("사업자번호"))
				tb호스팅입금액.Text = NullToNum(.Item("입금액"))
				tb호스팅비고.Text = NullToStr(.Item("비고"))
				nud호스팅사용자수.Value = NullToNum(.Item("사용자수"))
				dlt = NullToStr(.Item("계약시작일"))
				dlu = NullToStr(.Item("계약종료일"))

				dtp호스팅시작일.Value = CTOD(dlt)
				dtp호스팅종료일.Value = CTOD(dlu)
				tb호스팅최초등록.Text = NullToStr(.Item("최초등록일"))
				tb호스팅등록.Text = NullToStr(.Item("등록일자"))
			End With
		End If

		gbDB호스팅정보.Text = "[ " + dlp.ToString + " ] DB호스팅정보 " + "( " + table.Rows.Count.ToString + " 건 )"

		' Set before the refresh handlers run, which are then called directly with placeholder
		' arguments.
		g_init = True

		웹정보표시갱신(New Object, New System.EventArgs)
		호스팅정보표시갱신(New Object, New System.EventArgs)
		cb호스팅DB서버_SelectedIndexChanged(New Object, New System.EventArgs)
		적용버튼표시갱신(New Object, New System.EventArgs)
	End Sub

	Private Sub cb전표구분_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt구분찾기.Click
		Dim id As Integer = ILUTIL.GURMENU_DB등록(m회사구분)
		' A return value of 10 from the menu means nothing was chosen, so the current 구분 stays as
		' it is.
		If id = 10 Then MsgBox("선택하지 않았습니다", MsgBoxStyle.Information, "알림") : Exit Sub
		m회사구분 = id
		' dlm keeps the chosen index, and the text box shows the matching config.GURARR entry.
		tb구분.Text = config.GURARR(id)
	End Sub


	Private Sub rd구DB선택_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rdDB등록.CheckedChanged
		GrpDB등록.Visible = True
	End Sub

	Private Sub rdMDB_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rdMDB.CheckedChanged
		grp로컬SQL경로.Visible = True
		' The chosen file path is cleared whenever the database type changes, so a file picked for
		' the other type is not kept.
		lb파일경로.Text = ""
	End Sub

	Private Sub rdMSSQL_CheckedChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles rdMSSQL.CheckedChanged
		grp로컬SQL경로.Visible = False
		lb파일경로.Text = ""
	End Sub

	Private Sub bt백업파일선택_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt백업파일선택.Click
		lb파일경로.Text = ""
		Dim a1 As New OpenFileDialog
		' The file filter follows the selected database type, and the path is filled in only when
		' the dialog returns OK.
		If rdMDB.Checked Then
			a1.Filter = "MS Acc DB 검색(*.mdb)|*.mdb|DB 선택(*.mdf)|*.mdf|DB(*.sql)|*.sql"
		End If
		If rdMSSQL.Checked Then
			a1.Filter = "MS SQL DB 검색(*.bak)|*.BAK"
		End If
		If a1.ShowDialog() = DialogResult.OK Then
			lb파일경로.Text = a1.FileName.ToString
		End If
	End Sub
End Class
