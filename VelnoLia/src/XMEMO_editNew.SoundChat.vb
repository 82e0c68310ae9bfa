Partial Public Class XMEMO_editNew
	Inherits System.Windows.Forms.Form

	Private Sub ctm기본음_Click(sender As System.Object, e As System.EventArgs) Handles ctm본문_기본음.Click, ctm덧글_기본음.Click
		' Stores an empty value and then plays the notification sound, so the user hears the
		' result right away; the quiet handler below stores "null" instead and plays nothing.
		cfg(USERNAME + "_XMEMO_sound", "")
		F알림음플레이()
	End Sub

	Private Sub ctm조용히_Click(sender As System.Object, e As System.EventArgs) Handles ctm본문_조용히.Click, ctm덧글_조용히.Click
		cfg(USERNAME + "_XMEMO_sound", "null")
	End Sub

	Private Sub ctm소리파일지정_Click(sender As System.Object, e As System.EventArgs) Handles ctm본문_소리파일지정.Click, ctm덧글_소리파일지정.Click
		Dim tdlg As New OpenFileDialog()
		' Opens the picker in the Sound folder under bin, located relative to the program's
		' startup path.
		tdlg.InitialDirectory = System.Windows.Forms.Application.StartupPath() + "\..\bin\Sound\"
		tdlg.Filter = "wav í???(*.wav)|*.wav"
		If tdlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			cfg(USERNAME + "_XMEMO_sound", tdlg.FileName)
			F알림음플레이()
		End If
	End Sub

	Private Sub bt대화_Click(sender As System.Object, e As System.EventArgs) Handles bt대화.Click
		Dim fn As New XMEMO_Invite
		fn.p선택된사용자 = p선택된사용자
		If autokey > 0 Then
			fn.p선택된사용자 = p선택된사용자
		Else
			' With no memo row yet, the invite dialog opens with only the current user's own token
			' preselected.
			fn.p선택된사용자 = AT + xID + ";"
		End If
		If fn.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			' STRT removes the current user's token, so an empty remainder means the user picked
			' nobody but themselves.
			If fn.p선택된사용자 <> "" AndAlso STRT(fn.p선택된사용자, AT + xID + ";", "") = "" Then
				MsgBox("본인은 대화상대자처럼 선택할 수 없습니다.")
				Return
			End If
			If Not F시계동기화(False, False) Then
				MsgBox("인터넷에 연결되지 않아서 서버와 시계동기화를 할 수 없습니다." + vbCrLf + "서버시간을 추측할 수 없습니다.", MsgBoxStyle.Information, "X STAR")
				Return
			End If
			' The new participant list is saved only after both checks pass, so a rejected choice
			' leaves the previous list in place.
			p선택된사용자 = fn.p선택된사용자
			F메모대화시작()
		End If
	End Sub

	Private Sub F메모대화시작()
		Dim ittoken As OleDb.OleDbTransaction = Nothing
		' Both boxes are forced on before their values are written into the property string below.
		ck공개.Checked = True
		ck팝업.Checked = True
		If Not F시계동기화(False, False) Then
			MsgBox("인터넷에 연결되지 않아서 서버와 시계동기화를 할 수 없습니다." + vbCrLf + "서버시간을 추측할 수 없습니다.", MsgBoxStyle.Information, "X STAR")
			Return
		End If

		' Takes the first five characters of the server time as "HH:mm:ss.fff", so 14:05:09.123
		' becomes "14:05".
		Dim tsdate As String = util.DTOC4(x서버시계, False) & " " & util.drLEFT(Format(x서버시계, "HH:mm:ss.fff"), 5)

		' Fields are appended in a fixed order, with the widths passed to the helpers (15, 4, 4,
		' 5, 5, 3, 15). Any code that slices 속성 by position depends on this order, and inserting a
		' field in the middle shifts every field after it.
		Dim ts속성정보 As String = ""
		ts속성정보 += (util.StrIF(ck공개.Checked, "1", "0"))
		ts속성정보 += (F폰트문자열생성(tb본문.Font))
		ts속성정보 += (util.ASPACE(tb본문.BackColor.A & "," & tb본문.BackColor.R & "," & tb본문.BackColor.G & "," & tb본문.BackColor.B, 15))
		ts속성정보 += (util.drSTR(Me.Height, 4))
		ts속성정보 += (util.drSTR(Me.Width, 4))
		ts속성정보 += (util.drSTR(Me.Top, 5))
		ts속성정보 += (util.drSTR(Me.Left, 5))
		ts속성정보 += (util.StrIF(ck팝업.Checked, "1", "0"))
		ts속성정보 += (util.STRZERO(TrackBar1.Value, 3))

		ts속성정보 += util.ASPACE(tb본문.ForeColor.A & "," & tb본문.ForeColor.R & "," & tb본문.ForeColor.G & "," & tb본문.ForeColor.B, 15)

		ts속성정보 += (util.StrIF(ctm간단한화면.Checked, "1", "0"))
		ts속성정보 += (util.StrIF(ctm화면고정.Checked, "1", "0"))
		ts속성정보 += (util.StrIF(ctm스크롤바.Checked, "1", "0"))

		cfg(USERNAME + "_XMEMO_속성", ts속성정보)

		Dim ts우측회원들ID As String
		If p선택된사용자.Trim.Length = 0 Then
			ts우측회원들ID = AT + xID + ";"
		Else
			ts우측회원들ID = p선택된사용자

			ts우측회원들ID = STRT(ts우측회원들ID, AT + xID + ";", "")
			ts우측회원들ID = SUBS(ts우측회원들ID, 1, ts우측회원들ID.Length - 1)
			ts우측회원들ID = AT + xID + ";" + ts우측회원들ID + ";"
		End If

		Dim ts본문 As String = tb본문.Text.Trim
		' An empty body falls back to the configured default text, or to a fixed literal when that
		' setting is blank.
		If ts본문 = "" Then
			Dim ts포스트잇기본값 As String = cfgRead(USERNAME + "_XMEMO_defaultText", "", "")
			If ts포스트잇기본값.Trim = "" Then
				ts본문 = "!초기값"
			Else
				ts본문 = ts포스트잇기본값
			End If
			tb본문.Text = ts본문
		End If

		Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)

		' OleDb binds "?" placeholders by position, not by name, so each block of Parameters.Add
		' calls below must follow the column order of its statement.
		Dim ts수정문 As String = "UPDATE X SET 속성=?, 기초문자열=?, 옵션기초문자열=?, 대화상대자=?, 기초문자열_이미지=?, 옵션기초문자열_이미지=? WHERE autokey=" & autokey
		Dim ts작성문 As String = "INSERT INTO X (xID, 일자, 속성, 기초문자열, 옵션기초문자열, 대화상대자, PArkey, 기초문자열_이미지, 옵션기초문자열_이미지) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
		Dim ts덧글작성문 As String = "INSERT INTO X (xID, 일자, 속성, 대화상대자, PArkey) VALUES (?, ?, ?, ?, ?)"

		Dim tcmd As OleDb.OleDbCommand
		Dim t이전autokey As Integer = autokey
		Try
			cn.Open()
			tcmd = cn.CreateCommand
			ittoken = cn.BeginTransaction
			tcmd.Transaction = ittoken
			If autokey > 0 Then
				tcmd.Parameters.Clear()
				tcmd.Parameters.Add("@속성", OleDb.OleDbType.VarChar, 255).Value = ts속성정보
				tcmd.Parameters.Add("@기초문자열", OleDb.OleDbType.VarChar, 4000).Value = tb본문.Text
				' RTF longer than 4000 characters is stored as an empty string rather than cut,
				' while the plain text is still saved.
				tcmd.Parameters.Add("@옵션기초문자열", OleDb.OleDbType.VarChar, 4000).Value = util.StrIF(tb본문.Rtf.Length > 4000, "", tb본문.Rtf)
				tcmd.Parameters.Add("@대화상대자", OleDb.OleDbType.VarChar, 4000).Value = p선택된사용자
				tcmd.Parameters.Add("@기초문자열_이미지", OleDb.OleDbType.VarBinary).Value = b사진데이터
				tcmd.Parameters.Add("@옵션기초문자열_이미지", OleDb.OleDbType.VarBinary).Value = audk

				' On ACCESS with no image data, both image columns get a single zero byte, even if
				' audk holds data.
				If XDB = "ACCESS" AndAlso b사진데이터 Is Nothing Then
					Dim nodata As Byte() = New Byte(0) {}
					nodata(0) = 0
					tcmd.Parameters("@기초문자열_이미지").Value = nodata
					tcmd.Parameters("@옵션기초문자열_이미지").Value = nodata
				End If
				tcmd.CommandText = ts수정문
				tcmd.ExecuteNonQuery()

				' Every save also inserts a reply row with an empty 속성, the full participant list
				' and PArkey pointing at the memo's key.
				tcmd.Parameters.Clear()

				tcmd.Parameters.Add("@xID", OleDb.OleDbType.VarChar, 50).Value = xID
				tcmd.Parameters.Add("@일자", OleDb.OleDbType.VarChar, 50).Value = tsdate
				tcmd.Parameters.Add("@속성", OleDb.OleDbType.VarChar, 255).Value = ""
				tcmd.Parameters.Add("@대화상대자", OleDb.OleDbType.VarChar, 4000).Value = ts우측회원들ID
				tcmd.Parameters.Add("@PArkey", OleDb.OleDbType.Integer).Value = autokey

				tcmd.CommandText = ts덧글작성문
				tcmd.ExecuteNonQuery()
			Else
				tcmd.Parameters.Clear()
				tcmd.Parameters.Add("@xID", OleDb.OleDbType.VarChar, 50).Value = xID
				tcmd.Parameters.Add("@일자", OleDb.OleDbType.VarChar, 50).Value = tsdate
				tcmd.Parameters.Add("@속성", OleDb.OleDbType.VarChar, 255).Value = ts속성정보
				tcmd.Parameters.Add("@기초문자열", OleDb.OleDbType.VarChar, 4000).Value = tb본문.Text
				tcmd.Parameters.Add("@옵션기초문자열", OleDb.OleDbType.VarChar, 4000).Value = util.StrIF(tb본문.Rtf.Length > 4000, "", tb본문.Rtf)
				tcmd.Parameters.Add("@대화상대자", OleDb.OleDbType.VarChar, 4000).Value = p선택된사용자
				tcmd.Parameters.Add("@PArkey", OleDb.OleDbType.Integer).Value = 0
				tcmd.Parameters.Add("@기초문자열_이미지", OleDb.OleDbType.VarBinary).Value = b사진데이터
				tcmd.Parameters.Add("@옵션기초문자열_이미지", OleDb.OleDbType.VarBinary).Value = audk

				If XDB = "ACCESS" AndAlso b사진데이터 Is Nothing Then
					Dim nodata As Byte() = New Byte(0) {}
					nodata(0) = 0
					tcmd.Parameters("@기초문자열_이미지").Value = nodata
					tcmd.Parameters("@옵션기초문자열_이미지").Value = nodata
				End If
				tcmd.CommandText = ts작성문
				tcmd.ExecuteNonQuery()

				' Runs on the same connection and transaction right after the insert, so it
				' returns the new memo's key, which the reply row then uses as PArkey.
				tcmd.CommandText = "SELECT @@IDENTITY"
				autokey = CInt(tcmd.ExecuteScalar())
				tcmd.Parameters.Clear()

				tcmd.Parameters.Add("@xID", OleDb.OleDbType.VarChar, 50).Value = xID
				tcmd.Parameters.Add("@일자", OleDb.OleDbType.VarChar, 50).Value = tsdate
				tcmd.Parameters.Add("@속성", OleDb.OleDbType.VarChar, 255).Value = ""
				tcmd.Parameters.Add("@대화상대자", OleDb.OleDbType.VarChar, 4000).Value = ts우측회원들ID
				tcmd.Parameters.Add("@PArkey", OleDb.OleDbType.Integer).Value = autokey

				tcmd.CommandText = ts덧글작성문
				tcmd.ExecuteNonQuery()

				tb본문.Text = ts본문
			End If
			' The memo row and its reply row are committed together; any failure rolls both back
			' and returns before the title and menus are updated.
			ittoken.Commit()
			If t이전autokey = 0 Then
				' Only a newly created memo is registered in the shared open-memo lists, with one
				' entry added to each list.
				XMEMO_오픈된autokey.Add(autokey)
				XMEMO_오픈된Form.Add(Me)
				XMEMO_오픈된상태.Add(New Object() {Nothing, autokey, PIXELSIZE, PIXELSIZE, False})
			End If
		Catch ex As Exception
			If ittoken IsNot Nothing Then
				ittoken.Rollback()
			End If
			autokey = t이전autokey
			MsgBox("데이베이스에 문제가 있기때문에 대화를 시작할 수 없습니다.")
			Return
		Finally
			cn.Close()
		End Try
		' Takes the time from character 12 and the date from the first 10 characters, so it relies
		' on DTOC4 producing a 10-character date followed by a space.
		Me.Text = xID + " " + SUBS(tsdate, 12, 5) + " " + util.SUBS(tsdate, 1, 10) + " " + util.YOIL(util.CTOD(tsdate), False)

		ctm덧글_본문게시자.Text = xID
		ctm덧글_본문게시자2.Text = util.SUBS(tsdate, 1, 10) + " " + util.YOIL(util.CTOD(util.SUBS(tsdate, 1, 10)), False) + " " + util.SUBS(tsdate, 12, 5)

		' Caches the title, author and public flag for later use by this form.
		audx = Me.Text
		s보낸사람 = xID
		is공개 = ck공개.Checked

		' Re-lays out the panes, sets whether the body can be edited, rebuilds the list and sets
		' the shared refresh flag.
		F화면분할(False)
		F화면분할_옵션(False)
		F환경에따라본문수정가능설정(False, True)

		F본문에목록생성()
		xXMEMOS갱신요청 = True
	End Sub

	Private Sub ctm대화_Click(sender As System.Object, e As System.EventArgs) Handles ctm본문_대화.Click, ctm덧글_대화.Click
		bt대화_Click(sender, e)
	End Sub

	Private Sub ctm덧글_대화시각표시_Click(sender As System.Object, e As System.EventArgs) Handles ctm덧글_대화시각표시.Click
		' Flips the check mark, saves the choice per user, then redraws the option layout so the
		' change shows at once.
		ctm덧글_대화시각표시.Checked = Not ctm덧글_대화시각표시.Checked
		If ctm덧글_대화시각표시.Checked Then
			util.cfg(USERNAME + "_대화시각", "표시")
		Else
			util.cfg(USERNAME + "_대화시각", "표시않함")
		End If

		F화면분할_옵션(False)

	End Sub

	Private Sub lb본문_종료_Click(sender As System.Object, e As System.EventArgs) Handles lb본문_종료.Click
		Me.Close()
	End Sub

	Private Sub lb덧글_종료_Click(sender As System.Object, e As System.EventArgs) Handles lb덧글_종료.Click
		Me.Close()
	End Sub

	Private Sub ctm직전덧글읽은사용자_Click(sender As System.Object, e As System.EventArgs) Handles ctm직전덧글읽은사용자.Click, ctm직전덧글읽은사용자2.Click
		If s직전덧글읽은사람.Trim() <> "" Then
			' Removes every "/" and then drops the final character before showing the text, so
			' "a/b;" is shown as "ab".
			Dim ts읽은사용자 As String = util.STRT(s직전덧글읽은사람, "/", "")
			ts읽은사용자 = util.SUBS(ts읽은사용자, 1, ts읽은사용자.Length - 1)
			MsgBox(ts읽은사용자, MsgBoxStyle.Information, "X STAR")
		End If
	End Sub

End Class
