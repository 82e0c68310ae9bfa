Partial Public Class DeskTop
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Score built in steps of 100000, for example 300000 for a school trade whose special class
	''' code is 2.
	''' </summary>
	Dim m특수점수 As Integer
	''' <summary>
	''' True when the special trade class code is anything other than 1, 3 or 4.
	''' </summary>
	Dim m특수업종여부 As Boolean

	''' <summary>
	''' Fills the detail box for spread row rr. It reuses a caller's open cnHost, or opens one from
	''' ConnStr, and always opens cn입찰 from HostConnStr.
	''' </summary>
	Private Sub F거래처세부표시(ByVal rr As Integer, Optional ByVal cnHost As OleDb.OleDbConnection = Nothing)
		Dim genres As ArrayList
		Dim s특수업종 As String()
		Dim sTmp As String
		Dim s업종 As String
		Dim daTmp As OleDb.OleDbDataAdapter
		Dim dt입찰 As DataTable
		Dim i As Integer
		Dim cn입찰 As OleDb.OleDbConnection
		Dim bOwnHost As Boolean = False

		' With no rows, everything is cleared and the method exits before any connection is
		' opened.
		If Fp거래처S.RowCount = 0 Then
			m선택거래처코드 = 0
			Me.lb선택거래처.Text = ""
			Me.tb거래처정보.Text = ""
			Me.lb서비스내역.Text = "거래처가선택되지않았습니다.선택하십시요."
			Me.lb서비스내역.ForeColor = System.Drawing.Color.Black
			Exit Sub
		End If
		m선택거래처코드 = CInt(Me.Fp거래처S.Cells(rr, m거래처열.pos("거래처코드", True, True)).Text)
		' The code is also published to config so other screens can see the selection.
		config.xDeskTop거래처코드 = m선택거래처코드
		m선택거래처명 = Me.Fp거래처S.Cells(rr, m거래처열.pos("거래처명", True, True)).Text
		F최근검색추가(m선택거래처코드, Me.Fp거래처S.Cells(rr, m거래처열.pos("거래처명", True, True)).Text)

		Me.Cursor = Cursors.WaitCursor
		cn입찰 = New OleDb.OleDbConnection(HostConnStr)

		F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "Getting Bids by 거래처 to cn입찰 starting...", "DeskTop.정보표시()", False)
		cn입찰.Open()
		Try
		If cnHost Is Nothing Then
			cnHost = New OleDb.OleDbConnection(ConnStr)
			F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "cnHost connection started in DeskTop.정보표시()", "DeskTop.정보표시()", False)
			cnHost.Open()
			bOwnHost = True
		End If

		F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "거래처 in spreadsheet changed", "DeskTop.정보표시()", False)
		' The integer code is concatenated into the SQL. If no row comes back, the detail text
		' keeps its previous contents, but sub최근거래읽기 and J계산서 still run.
		daTmp = New OleDb.OleDbDataAdapter("SELECT * FROM 거래처 WHERE 거래처코드=" & m선택거래처코드, cnHost)
		dt입찰 = New DataTable
		daTmp.Fill(dt입찰)
		If dt입찰.Rows.Count > 0 Then
			With dt입찰.Rows(0)
				Me.lb선택거래처.Text = NullToStr(.Item("거래처명"))
				' The score is reset here, so it only reflects the customer just read.
				m특수점수 = 100000
				s업종 = NullToStr(.Item("업종"))
				tb거래처비고.Text = NullToStr(.Item("비고"))
				' A remark starting with "*" is shown in red to draw attention.
				If drLEFT(tb거래처비고.Text, 1) = "*" Then
					tb거래처비고.ForeColor = System.Drawing.Color.Red
				Else
					tb거래처비고.ForeColor = System.Drawing.SystemColors.ControlText
				End If
				Me.tb거래처정보.Text = "거래처코드:" & m선택거래처코드 & " / 업종:" & s업종 & vbCrLf & _
										 "대표자:" & NullToStr(.Item("대표자")) & " / 전화:" & NullToStr(.Item("전화"))
				' When 지역, 구 and 동 are all blank this is just two spaces, which Trim turns into ""
				' so the line is skipped.
				sTmp = NullToStr(.Item("지역")) & " " & NullToStr(.Item("구")) & " " & NullToStr(.Item("동"))
				' 지역 + 구 + 동 이 ""면 다음 라인으로
				If sTmp.Trim <> "" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				' 입찰테이블에서 거래처가 관련된 자료 읽기.
				F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "before reading 입찰테이블, 특수업종", "DeskTop.vb, 정보표시", False)

				' Element 0 is cut to 12 characters and followed by elements 1 and 2; element 3
				' holds the numeric class code tested below.
				s특수업종 = F특수업종읽기(cn입찰, NullToStr(.Item("업종")), NullToStr(.Item("상호")))
				tb거래처정보.Text = tb거래처정보.Text & vbCrLf & drLEFT(s특수업종(0), 12) & s특수업종(1) & s특수업종(2)

				' drAT returns a position above 0 on a match; uppercasing makes the SCHOOL check
				' case-insensitive.
				If (drAT("초등학교", s업종, False) > 0) OrElse (drAT("SCHOOL", s업종.ToUpper, False) > 0) Then
					m특수점수 = m특수점수 + 100000
				End If
				If CDbl(s특수업종(3)) = 1 OrElse CDbl(s특수업종(3)) = 3 OrElse CDbl(s특수업종(3)) = 4 Then
					m특수업종여부 = False
				Else
					m특수업종여부 = True
					m특수점수 = m특수점수 + 100000
				End If
				F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "before reading 입찰테이블, 거래처별입찰내역", "DeskTop.vb, 정보표시", False)

				' Each entry of the returned list becomes its own line.
				genres = F서비스내역(cn입찰, NullToStr(.Item("상호")))

				If genres.Count > 0 Then
					For i = 0 To genres.Count - 1
						tb거래처정보.Text = tb거래처정보.Text & vbCrLf & genres.Item(i)
					Next
				End If

				' The "/" separator keeps sTmp non-blank, so a contact with no name and no phone
				' is recognised by sTmp trimming to just "/" and skipped.
				sTmp = NullToStr(.Item("담당자1")) & "/" & NullToStr(.Item("휴대전화1"))
				If sTmp.Trim <> "/" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("담당자2")) & "/" & NullToStr(.Item("휴대전화2"))
				If sTmp.Trim <> "/" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("담당자3")) & "/" & NullToStr(.Item("휴대전화3"))
				If sTmp.Trim <> "/" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("EMail1"))
				If sTmp.Trim <> "" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("EMail2"))
				If sTmp.Trim <> "" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("팩스4"))
				If sTmp.Trim <> "" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("팩스5"))
				If sTmp.Trim <> "" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				sTmp = NullToStr(.Item("팩스6"))
				If sTmp.Trim <> "" Then tb거래처정보.Text = tb거래처정보.Text & vbCrLf & sTmp
				' Removes surrounding whitespace, including any trailing line break.
				tb거래처정보.Text = tb거래처정보.Text.Trim
			End With
		End If
		F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "업무정보(징구업무()) in DeskTop.vb starting...", "DeskTop.vb, 정보표시", False)
		sub최근거래읽기(cnHost, m선택거래처코드, rr)
		F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "거래처의입찰정보(changeBids())를 fp입찰S에 보이기 in DeskTop.vb starting...", "DeskTop.vb, 정보표시", False)

		' 입찰내역 보이기 시작.
		J계산서(cnHost)

		' The grade lookup runs only while the menu option is checked; otherwise the old grade is
		' blanked.
		If Me.ctm고객등급표시.Checked = True Then
			F에러리포트(Format(Now(), "yyyy-MM-dd HH:mm:ss") & "거래처등급()) in DeskTop.vb starting...", "DeskTop.vb, 정보표시", False)
			접수현황_가져오기(cn입찰)
		Else
			bt등급.Text = ""
		End If
		Finally
			cn입찰.Close()
			If bOwnHost Then cnHost.Close()
		End Try

		' Cursor and status text are reset only on this path, after every step above has finished.
		Me.Cursor = Cursors.Arrow
		Me.lb서비스내역.Text = "업무정보..."
		Me.lb서비스내역.ForeColor = System.Drawing.Color.Black

	End Sub

End Class
