Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Windows.Forms
Imports VelnoLia.util
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Threading
Imports System.Security.Cryptography
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread


Partial Public Class xMEMO_talk
	Inherits System.Windows.Forms.Form

	'=============================================================================================================
	'=============================================================================================================
	'=============================================================================================================
	Private Sub xM덧글_talk로드(ByVal 이번새로고침에처리 As Boolean)
		is덧글로드중 = True
		Dim conn As New OleDb.OleDbConnection(config.ConnStr)
		'***************************************************************************************************
		Dim cmdtext As String = "select * from TBLMemo_talk where groupkey=" & autokey & "" & autokey & " order by pdate" : Dim Ad As New OleDb.OleDbDataAdapter(cmdtext, conn)
		dt덧글 = New DataTable
		Try
			' Read records are written on the same open connection before the Finally block closes
			' it.
			conn.Open() : Ad.Fill(dt덧글)
			'----------------------------------------------------------------------------------------------------
			XMEMO.F읽음기록(aumq, conn, autokey)
			'----------------------------------------------------------------------------------------------------
		Catch ex As Exception
			F에러리포트("xM덧_talk로드 들어가기(789789) " & ex.Message, "", False)
			' Clearing the busy flag on failure lets the next tick retry the load.
			is덧글로드중 = False
			Exit Sub
		Finally : conn.Close()
		End Try
		'-----------------------------------------------------------------------------------------------------------

		Dim 스크롤대기 As Boolean : Dim 화면변경 As Boolean : Dim 둘째명령 As Boolean : Dim 첫째명령 As Boolean
		Dim 새글있음 As Boolean : Dim 참여중 As Boolean : Dim 최하단보는중 As Boolean : Dim 스크롤위치 As Boolean

		Dim 수신자목록 As String = "" : Dim 읽은사람 As String = "" : Dim 앞단전체문자들 As String = "" : Dim 앞단전체메모 As String = ""
		s직전덧글 = "" : s직전덧글읽은사람 = "" : n직전덧글번호 = 0 : s최신글작성자 = "" : auny = "" : aunz = "" : s새글제목 = ""
		Dim 전건일자 As String = "" : Dim 읽은사람표시 As String = "" : Dim 팝업문자 As String = ""
		auns.Clear()
		For i As Integer = 0 To dt덧글.Rows.Count - 1
			With dt덧글.Rows(i)
				수신자목록 = NullToStr(.Item(""))
				읽은사람 = NullToStr(.Item(""))
				XMEMO.F읽은사람(CStr(.Item("")), 읽은사람, 읽은사람표시)
				' A row matching autokey whose recipient list is empty or contains the user's ID
				' marks the user as taking part. Such a row is never drawn.
				If .Item("") = autokey AndAlso (수신자목록 = "" Or drAT("" & config.xID & "", 수신자목록, False) > 0) Then
					참여중 = True
				Else
					' A date header is added only when the row's first 10 characters differ from
					' the previous drawn row, so two posts on the same day share one header.
					If 전건일자 <> drLEFT(CStr(.Item("")), 10) Then
						전건일자 = drLEFT(CStr(.Item("")), 10)
						덧글행추가(dt덧글.Rows(i), "", 전건일자 & "" & YOIL(CTOD(전건일자), False) & "", 읽은사람표시)
						앞단전체문자들 &= 전건일자
					End If
					' After the loop, s최신글작성자 and auny hold the newest drawn post's values.
					s최신글작성자 = CStr(.Item(""))
					auny = CStr(.Item(""))
					앞단전체문자들 &= .Item("") & .Item("") & .Item("") & 읽은사람표시
					앞단전체메모 &= .Item("") & .Item("") & .Item("")
					덧글행추가(dt덧글.Rows(i), "", CStr(.Item("")), 읽은사람표시)
					' The user's own post stores its values for later use. Another user's post
					' updates the popup label and may raise an urgent notice.
					If .Item("") = config.xID Then
						s직전덧글 = STRT(CStr(.Item("")), "", "")
						s직전덧글읽은사람 = 읽은사람
						n직전덧글번호 = CInt(.Item(""))
					Else
						팝업문자 = "" & .Item("") & "" & .Item("")
						' Comparing first avoids reassigning the label text on every refresh.
						If 팝업문자 <> lb팝업메시지.Text Then
							If lb팝업메시지.InvokeRequired Then
								Dim 팝업 As String = 팝업문자
								lb팝업메시지.BeginInvoke(New MethodInvoker(Sub() lb팝업메시지.Text = 팝업))
							Else
								lb팝업메시지.Text = 팝업문자
							End If
						End If
						' The notice is taken only when the row's number exceeds
						' config.svID최근긴급메모, which is then raised, so each notice is reported once
						' across loads.
						If .Item("") > config.svID최근긴급메모 AndAlso drLEFT(CStr(.Item("")), 1) = "" Then
							aunz = "" & .Item("") & "" & .Item("")
							config.svID최근긴급메모 = CInt(.Item(""))
						End If
					End If
				End If
				If .Item("") > n최신글번호 Then
					n최신글번호 = CInt(.Item(""))
					If auoc Then
						' The first six characters are compared against two command prefixes.
						Dim 명령 As String = drLEFT(CStr(.Item("")), 6)
						If 명령 = "" Then
							첫째명령 = True
						ElseIf 명령 = "" Then
							둘째명령 = True
						End If
					End If
				End If
				If s최신글작성자 <> "" Then
					s새글제목 = aund & "" & s최신글작성자 & "" & SUBS(CStr(.Item("")), 12, 5) & "" & SUBS(CStr(.Item("")), 1, 10) & "" & YOIL(CTOD(SUBS(CStr(.Item("")), 1, 10)), False) & ""
				End If
			End With
		Next
		'***************************************************************************************************
		If 첫째명령 Then
			XMEMO_LIST로딩(False)
			is창깜빡임요청 = True
		End If
		If 둘째명령 Then
			사용자색상로딩()
		End If
		' When the user no longer takes part, is참여종료 makes the one-second timer close the form, and
		' nothing else is flagged.
		If Not 참여중 Then
			is참여종료 = True
			Exit Sub
		End If
		If 앞단전체메모 <> s이전전체메모 AndAlso aunz <> "" Then
			' The tail beyond the old length is the text appended since the last load. For
			' example, old 120 characters and new 150 give the last 30.
			Dim 추가메모 As String = drRIGHT(앞단전체메모, 앞단전체메모.Length - s이전전체메모.Length)
			If drAT("", 추가메모, False) > 0 Then
				is창열림출력요청 = True
			End If
		End If
		If 앞단전체메모 <> s이전전체메모 Or 앞단전체문자들 <> s이전전체문자들 Then
			' When the view is not at the bottom, scrolling is deferred so the reader's position
			' is kept.
			스크롤상태확인(최하단보는중, 스크롤위치)
			If auoc AndAlso Not 최하단보는중 Then
				If s최신글작성자 <> config.xID AndAlso 앞단전체메모 <> s이전전체메모 Then
					is팝업표시요청 = True
				End If
				is팝업확인요청 = True
				스크롤대기 = True
			End If
		End If
		If 앞단전체메모 <> s이전전체메모 Then
			새글있음 = True
			화면변경 = True
			s이전전체메모 = 앞단전체메모
			s이전전체문자들 = 앞단전체문자들
		ElseIf 앞단전체문자들 <> s이전전체문자들 Then
			화면변경 = True
			' While scrolling is deferred, s이전전체문자들 is left unchanged so the same change is detected
			' again on the next load.
			If Not 스크롤대기 Then
				s이전전체문자들 = 앞단전체문자들
			End If
		ElseIf dt덧글.Rows.Count <= 1 Then
			화면변경 = True
		End If
		' Redraw flags are raised only when no scroll is pending.
		If 화면변경 AndAlso Not 스크롤대기 Then
			is본문행작성요청 = True
			is마지막행이동요청 = True
		End If
		If 새글있음 Then
			' aumq is also passed to F읽음기록. When it is False, new posts set is창깜빡임요청 and is창열림음요청.
			If Not aumq Then
				is창깜빡임요청 = True
				is창열림음요청 = True
			End If
			If tb발신문자.InvokeRequired Then
				tb발신문자.BeginInvoke(New MethodInvoker(Sub() tb발신문자.Focus()))
			Else
				tb발신문자.Focus()
			End If
		End If
		If 새글있음 And s새글제목 <> "" Then
			If InvokeRequired Then
				Dim 제목 As String = s새글제목
				BeginInvoke(New MethodInvoker(Sub() Text = 제목))
			Else
				Text = s새글제목
			End If
		End If
		is덧글로드중 = False
	End Sub
	'=============================================================================================================
	Private Sub tm덧글갱신_Tick(ByVal 발신인 As Object, ByVal e As System.EventArgs) Handles tm덧글갱신.Tick
		' Refreshing is skipped entirely in power-save mode.
		If config.x절전모드 Then Exit Sub
		'***************************************************************************************************
		If is덧글로드중 = False Then
			' The flag is set before the thread starts so a later tick cannot start a second load
			' while this one runs.
			is덧글로드중 = True
			th덧글로드 = New Thread(AddressOf xM덧글_talk로드)
			th덧글로드.Start(True)
			Exit Sub
		End If
		'***************************************************************************************************
	End Sub
	Private Function F수정(ByVal 수정중글 As String, Optional ByVal bool창닫기처리 As Boolean = True) As Boolean
		Dim trans As OleDb.OleDbTransaction = Nothing
		' Unchanged text returns False without touching the database.
		If 수정중글 = aunn Then Return False

		' When clock sync fails and bool창닫기처리 is False, the post continues using the current
		' config.x서버시계.
		If F시계동기화(False, False) = False Then
			If bool창닫기처리 Then
				MsgBox("서버와 현재시간 연결이 설정되지 않았습니다." & vbCrLf & _
					"일단 수정중이던 글은 복사 후 닫겠습니다.", MsgBoxStyle.Information, "안내말씀")
				Return False
			End If
		End If
		Dim 작성시각 As String = ""
		작성시각 = DTOC4(config.x서버시계, False) & "" & drLEFT(Format(config.x서버시계, ""), 5)
		Dim conn As New OleDb.OleDbConnection(config.ConnStr)
		conn.Open()
		Dim cmd As OleDb.OleDbCommand = conn.CreateCommand()
		Dim 사진 As Image = Nothing
		Dim 작은사진바이트 As Byte()
		Try
			' Builds a 77x60 JPEG thumbnail. Any failure, including b첨부그림 being Nothing, leaves the
			' thumbnail bytes Nothing and the post still proceeds.
			Using ms As New MemoryStream(b첨부그림, 0, b첨부그림.Length)
				사진 = Image.FromStream(ms, True)
				사진 = XMEMO.ResizeImage(사진, New Size(77, 60), False)
			End Using
			Dim 작은사진스트림 As New MemoryStream
			사진.Save(작은사진스트림, System.Drawing.Imaging.ImageFormat.Jpeg)
			작은사진바이트 = 작은사진스트림.GetBuffer()
		Catch ex As Exception
			작은사진바이트 = Nothing
		End Try
		Try
			trans = conn.BeginTransaction()
			cmd.Transaction = trans
			' OLE DB parameters bind by position, so the order of Add calls must match the
			' placeholders in the command text.
			cmd.Parameters.Add("", OleDb.OleDbType.VarChar, 50)
			cmd.Parameters.Add("", OleDb.OleDbType.VarChar, 50)
			cmd.Parameters.Add("", OleDb.OleDbType.VarChar, 255)
			cmd.Parameters.Add("", OleDb.OleDbType.VarChar, 4000)
			cmd.Parameters.Add("", OleDb.OleDbType.Integer)
			cmd.Parameters("").Value = config.xID
			cmd.Parameters("").Value = 작성시각
			cmd.Parameters("").Value = ""
			cmd.Parameters("").Value = 수정중글
			cmd.Parameters("").Value = autokey
			cmd.CommandText = ""
			cmd.Parameters.Add("", OleDb.OleDbType.VarBinary)
			cmd.Parameters("").Value = b첨부그림
			cmd.Parameters.Add("", OleDb.OleDbType.VarBinary)
			cmd.Parameters("").Value = 작은사진바이트
			' For this XDB value with no picture, both binary parameters get a one-byte array
			' instead of Nothing.
			If config.XDB = "" AndAlso b첨부그림 Is Nothing Then
				Dim 빈바이트(0) As Byte
				빈바이트(0) = CByte("")
				cmd.Parameters("").Value = 빈바이트
				cmd.Parameters("").Value = 빈바이트
			End If
			cmd.ExecuteNonQuery()
			trans.Commit()
			' Reloads synchronously after commit so the new post shows before True is returned.
			If th덧글로드 IsNot Nothing AndAlso th덧글로드.IsAlive Then th덧글로드.Join()
			xM덧글_talk로드(False)
			is입력지우기요청 = True
		Catch ex As Exception
			' Any error rolls the insert back. A message box appears only when bool창닫기처리 is True.
			If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
			If bool창닫기처리 Then
				MsgBox(ex.Message & "")
			End If
			Return False
		Finally : conn.Close()
		End Try
		Return True
	End Function

	'=============================================================================================================
	Private Sub tb발신문자_DoubleClick(ByVal 발신인 As Object, ByVal e As System.EventArgs) Handles tb발신문자.DoubleClick
		is마지막행이동요청 = True
	End Sub
	Private Sub tb발신문자_KeyDown(ByVal 발신인 As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb발신문자.KeyDown
		' Enter without Shift sends through bt전송_Click. Shift+Enter is left to the text box.
		If e.KeyCode <> Keys.Return Then Exit Sub
		If e.Shift Then Exit Sub
		bt전송_Click(발신인, e)
	End Sub
	'=============================================================================================================
	Private Sub 배경색적용(ByVal 배경색 As Color)
		' A stored, non-blank setting overrides the colour argument.
		Dim 설정값 As String = cfgRead("", "", "")
		If 설정값.Trim.Length > 0 Then
			배경색 = F컬러변환(설정값, 배경색)
		End If
		fpS.DefaultStyle.BackColor = 배경색
		fpS.GrayAreaBackColor = 배경색
		' The focus renderer uses the background colour so the focus outline blends in.
		fp.FocusRenderer = New SolidFocusIndicatorRenderer(배경색, 0)
		pn덧글.BackColor = 배경색
		bt전송.BackColor = 배경색
	End Sub
	'=============================================================================================================
	Private Sub 난화면폰트수정ToolStripMenuItem_Click(ByVal 발신인 As Object, ByVal e As System.EventArgs) Handles ctm덧글글씨체.Click
		Dim 트폰트다이어로그 As New FontDialog
		' Any result other than Cancel saves the font string and flags a redraw.
		If 트폰트다이어로그.ShowDialog <> DialogResult.Cancel Then
			cfg("", F폰트문자열생성(트폰트다이어로그.Font))
			is본문행작성요청 = True
		End If
	End Sub
	'=============================================================================================================
	Private Sub tm1Sec창닫기_Tick(ByVal 발신인 As Object, ByVal e As System.EventArgs) Handles tm1Sec창닫기.Tick
		If config.x절전모드 Then Exit Sub
		' The path is cleared after launching so later ticks do not start it again.
		If auoc AndAlso aunh <> "" Then
			Process.Start("", aunh)
			aunh = ""
		End If
		If is참여종료 Then
			Close()
		End If
		' Stop then Start restarts the interval from now.
		tm1Sec창닫기.Stop()
		tm1Sec창닫기.Start()
	End Sub
	'=============================================================================================================

End Class
