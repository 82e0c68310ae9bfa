Imports OpenNETCF.Desktop.Communication

Partial Public Class PDA
	Inherits System.Windows.Forms.Form

	Dim Rapi1 As OpenNETCF.Desktop.Communication.RAPI
	Dim vDevice_ProcessorArchitecture As String 'PROCESSOR종류

	Dim dt키변환테이블 As DataTable
	Dim dt최종매출특별단가 As DataTable
	Dim dt영업소 As DataTable
	Dim vDeviceDir As String
	Private mThread As System.Threading.Thread
	''' <summary>
	''' vProgPosi, ProgInfoT and vFinished are written by the conversion loop and read on each
	''' Timer1 tick, which copies them into the label, progress bar and percentage.
	''' </summary>
	Dim vProgPosi As Integer
	Dim ProgInfoT As String
	Dim vFinished As Boolean
	''' <summary>
	''' Seconds value from ToSECOND(x가상시계), taken when a run starts; Timer1_Tick subtracts it to get
	''' the elapsed time.
	''' </summary>
	Dim vStartTIME As Integer

	Private Sub F최종매출특별단가변환()
		Try
		Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.WaitCursor))

		Dim da3 As System.Data.OleDb.OleDbDataAdapter, myCB As System.Data.OleDb.OleDbCommandBuilder
		Dim myConn As System.Data.OleDb.OleDbConnection

		Dim tt As String, i As Integer
		Dim c1 As DataColumn
		Dim dt3 As DataTable
		Dim vPrimaryKeys() As DataColumn

		ReDim vPrimaryKeys(0)

		'--------------------------------------------------------------------------
		' 키변환
		'--------------------------------------------------------------------------
		dt키변환테이블 = New DataTable
		' Only the three string columns are declared here. Each row's PDAX and PDAC must still be
		' convertible with CInt, and the conversion loop also reads 특별단가구분CHAR from every row.
		dt키변환테이블.TableName = "T_키변환"

		c1 = New DataColumn
		c1.DataType = Type.GetType("System.String")
		c1.ColumnName = "정렬기준"
		dt키변환테이블.Columns.Add(c1)

		c1 = New DataColumn
		c1.DataType = Type.GetType("System.String")
		c1.ColumnName = "PDAX"
		dt키변환테이블.Columns.Add(c1)

		c1 = New DataColumn
		c1.DataType = Type.GetType("System.String")
		c1.ColumnName = "PDAC"
		dt키변환테이블.Columns.Add(c1)


		'--------------------------------------------------------------------------
		' 영업소
		'--------------------------------------------------------------------------
		myConn = New System.Data.OleDb.OleDbConnection(ConnStr)
		tt = "select * from T_영업소 order by 영업소 "
		da3 = New System.Data.OleDb.OleDbDataAdapter(tt, myConn)
		' The command builder gives this adapter the INSERT and UPDATE commands that Update needs.
		' OleDbCommandBuilder can only generate UPDATE when the selected table has a primary key
		' or unique column.
		myCB = New System.Data.OleDb.OleDbCommandBuilder(da3)
		dt영업소 = New DataTable
		da3.Fill(dt영업소)
		dt영업소.DefaultView.Sort = "거래처키"
		'--------------------------------------------------------------------------
		' 최종매출단가
		'--------------------------------------------------------------------------
		tt = "select * from T_최종매출특별단가 "
		da3 = New System.Data.OleDb.OleDbDataAdapter(tt, myConn)
		myCB = New System.Data.OleDb.OleDbCommandBuilder(da3)
		dt최종매출특별단가 = New DataTable
		da3.Fill(dt최종매출특별단가)
		dt최종매출특별단가.DefaultView.Sort = "영업소, 제품키"
		'--------------------------------------------------------------------------
		' 최종매출특별단가
		'--------------------------------------------------------------------------
		tt = "select * from T_최종매출특별단가 "
		' dt3 is the only copy that is edited and written back. Because da3 is reassigned here,
		' the Update at the end goes through this adapter and its own command builder.
		da3 = New System.Data.OleDb.OleDbDataAdapter(tt, myConn)
		myCB = New System.Data.OleDb.OleDbCommandBuilder(da3)
		dt3 = New DataTable
		da3.Fill(dt3)
		'--------------------------------------------------------------------------
		' 최종매출특별단가매출특별단가
		' 영업소별로 쿼리하고
		'  제품키 있으면 갖고오고 없으면 새로 만들기
		'--------------------------------------------------------------------------

		Call F최종매출단가만들기("고정키")
		' The maximum is the key table's row count at this point. vProgPosi goes up by one per
		' row, so it reaches the maximum exactly on the last row.
		Me.Invoke(New MethodInvoker(Sub() Me.PBar1.Maximum = dt키변환테이블.Rows.Count))

		vProgPosi = 0
		Me.Invoke(New MethodInvoker(Sub() Me.Cursor = Cursors.Arrow))
		Dim jj As Integer
		Dim v영업소키 As Integer, v제품키 As Integer
		Dim dr3 As DataRow
		jj = 0
		For i = 0 To dt키변환테이블.Rows.Count - 1
			ProgInfoT = "최종매출특별단가 변환 " + (i + 1).ToString + "/" + dt키변환테이블.Rows.Count.ToString + " "
			vProgPosi += 1
			' PDAX holds the branch key and PDAC holds the product key, and together they select
			' one row of dt3.
			v영업소키 = CInt(dt키변환테이블.Rows(i).Item("PDAX"))
			v제품키 = CInt(dt키변환테이블.Rows(i).Item("PDAC"))
			' 여기서 최종매출단가에 제품키에 해당하는 영업소 자료가 있는 지 조회
			' 있으면 영업소 단가 변환후 최종 매출단가에 넣고
			' 없으면 영업소에 키만 기억한다
			With dt키변환테이블.Rows(i)
				' The filter matches zero or one row for each branch and product pair. Example:
				' PDAX 3 and PDAC 1205 give " 영업소 = 3 and 제품키 = 1205".
				dt3.DefaultView.RowFilter = " 영업소 = " + v영업소키.ToString + _
				" and 제품키 = " + v제품키.ToString

				dt3.DefaultView.Sort = "영업소, 제품키"
				If dt3.DefaultView.Count > 0 Then
					' An existing row is rewritten, and counted in jj, only when its 특별단가구분CHAR
					' differs, so unchanged pairs add nothing to the total.
					If dt3.DefaultView.Item(0).Item("특별단가구분CHAR") <> dt키변환테이블.Rows(i).Item("특별단가구분CHAR") Then
						jj += 1
						dt3.DefaultView.Item(0).Item("특별단가구분CHAR") = dt키변환테이블.Rows(i).Item("특별단가구분CHAR")
					End If
				Else
					' A missing pair becomes a new row with 특별단가구분 and 특별마진율 set to zero. Example:
					' three key rows, one unchanged, one changed and one missing, give jj = 2.
					jj += 1
					dr3 = dt3.NewRow
					dr3.Item("영업소") = .Item("PDAX")
					dr3.Item("제품키") = .Item("PDAC")
					dr3.Item("특별단가구분CHAR") = .Item("특별단가구분CHAR")
					dr3.Item("특별단가구분") = 0
					dr3.Item("특별마진율") = 0
					dt3.Rows.Add(dr3)
				End If
			End With
		Next
		ProgInfoT = "변환 총 " + jj.ToString + " 건"

		' All edits and new rows are written in one Update call after the loop, so nothing reaches
		' the database until every key row has been processed.
		da3.Update(dt3)
		Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
			vFinished = True
			MsgBox(ex.Message, MsgBoxStyle.OkOnly, "최종매출특별단가변환")
			Exit Sub
		End Try
		' Setting this flag makes the next Timer1 tick call F진행현황끝(False), which stops the timer
		' and re-enables the controls.
		vFinished = True
		MsgBox("파일 변환이 끝났습니다.")
	End Sub

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		Call F진행현황()
		Dim v As Integer
		' Example: vStartTIME 3600 and a current value of 3725 give v = 125, which is passed to
		' ToTIME. Zero or negative differences leave the label unchanged.
		v = ToSECOND(x가상시계) - vStartTIME
		If v > 0 Then
			lbTIME.Text = ToTIME(v, False)
		End If
		If vFinished = True Then
			Call F진행현황끝(False)
		End If
	End Sub

	Private Sub F진행현황()
		lb진행안내.Text = ProgInfoT
		' ProgressBar throws an exception when Value exceeds Maximum, so the bar and percentage
		' are left alone until the maximum is set and while the position is past it.
		If PBar1.Maximum <= 0 Or vProgPosi > PBar1.Maximum Then Return
		PBar1.Value = vProgPosi
		' Example: Value 37 and Maximum 150 give 24.666…, which is passed to ROUND with 1 before
		' "%" is appended.
		lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
	End Sub

	''' <summary>
	''' True starts a run and False ends it. Each control is set to the opposite state of the timer,
	''' so the user cannot start a second run while one is active.
	''' </summary>
	Private Sub F진행현황끝(ByVal P_노프로 As Boolean)
		Timer1.Enabled = P_노프로
		bt최종매출특별단가변환.Enabled = Not P_노프로
		' The group boxes are toggled only while bt연결 is enabled, so they stay disabled if there
		' is no connection.
		If bt연결.Enabled = True Then
			gb연결.Enabled = Not P_노프로
			gb거래내역송신.Enabled = Not P_노프로
			gb단가송신법.Enabled = Not P_노프로
			gb송수신.Enabled = Not P_노프로
		End If

		If P_노프로 Then
			ProgInfoT = "파일전송 시작"
			vFinished = False
			vStartTIME = CInt(ToSECOND(x가상시계))
			' Changing the caption to "중지" switches bt종료_Click from closing the form to aborting
			' mThread.
			bt종료.Text = "중지"
		Else
			ProgInfoT = "파일전송 종료"
			Me.Cursor = Cursors.Arrow
			bt종료.Text = "종료"
		End If
		vProgPosi = 0
		Call F진행현황()

	End Sub

	Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
		' The caption set by F진행현황끝 decides what this button does.
		If bt종료.Text.Trim = "종료" Then
			Me.Close()
		Else
			mThread.Abort()
			Call F진행현황끝(False)
		End If
	End Sub

	Private Sub btPDA프린팅서비스_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPDA프린팅서비스.Click
		Call F독립폼관리(New PDAprint, "", False, False)
	End Sub

	Private Sub bt임시키전송_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt임시키전송.Click
		Dim myADM As System.Data.OleDb.OleDbDataAdapter, myCB As System.Data.OleDb.OleDbCommandBuilder
		Dim myCONH As New System.Data.OleDb.OleDbConnection(HostConnStr)
		Dim tt As String, i As Integer, dt As DataTable
		' OleDb binds ? placeholders by position, not by name, so the three AddWithValue calls
		' must stay in this order.
		tt = " select * from CatQry " + _
			" where TypeNum = ? " + _
			" and Sangho like ? " + _
			" and Silsa = ? "
		myADM = New System.Data.OleDb.OleDbDataAdapter(tt, myCONH)
		myADM.SelectCommand.Parameters.AddWithValue("@TypeNum", If(xCPU, ""))
		' The appended "%" turns the LIKE into a prefix match on the company name.
		myADM.SelectCommand.Parameters.AddWithValue("@Sangho", STRT(sv데모실상호, "*") + "%")
		myADM.SelectCommand.Parameters.AddWithValue("@Silsa", STRT(sv데모실사업번호, "*") + "")
		myCB = New System.Data.OleDb.OleDbCommandBuilder(myADM)
		dt = New DataTable
		myADM.Fill(dt)
		Dim vKey As Object
		Dim m_OK As Integer = -1
		For i = 0 To dt.Rows.Count - 1
			With dt.Rows(i)
				vKey = .Item("RegKey")
				' RegKey and DTOC4(x가상시계) are compared directly. A row whose RegKey is before
				' today stops the search, which also leads to the security-card message below.
				If vKey < DTOC4(x가상시계) Then
					MsgBox("KTP 가상시계 날짜보다 빠릅니다." + _
					vbCrLf + "KTP 날짜 확인, DR-Net재스타트 확인, Hard 날짜설정 확인" + _
					vbCrLf + "키값은 발행할 수 없습니다." + _
						vbCrLf + "* 사용자의 조치에 따라 ktp날짜를 정상표시로 조정시 다시 실행하세요---", MsgBoxStyle.Information, "중지")
					Exit For
				End If
				' A key that ends within the next ten days only triggers a warning, and the row is
				' still checked below.
				If vKey < DTOC4(x가상시계.AddDays(10)) Then
					MsgBox("* " & .Item("Sangho") & "님의 키 만료일이 가깝습니다." & _
					vbCrLf & "프로그램을 설치할 수 없습니다." & _
					vbCrLf + " --- 유상업체는 전화상담, 무상업체는 A/S 접수바랍니다. ---", MsgBoxStyle.Information, "확인요망")
				End If
				' Issuing requires today to fall between RegKey and RegKey_new inclusive. Rows
				' outside that range are skipped, and the search moves on to the next row.
				If DTOC4(x가상시계) >= .Item("RegKey") AndAlso _
				DTOC4(x가상시계) <= .Item("RegKey_new") Then

					' TM must equal F암호걸기 of Sangho, the padded Silsa and the formatted RegKey.
					' TM_new is checked the same way from CAPNum, DEALER_BOSS_RRNO and RegKey_new,
					' and either mismatch stops the search.
					If .Item("TM") <> FEncry.F암호걸기(dt.Rows(i).Item("Sangho") & _
					ASPACE(dt.Rows(i).Item("Silsa"), 1) & _
					drSTR(CDec(dt.Rows(i).Item("RegKey")), 3)) Then
						MsgBox("TM정보가 다릅니다." + vbCrLf + _
						vbCr + _
						"발행할 수 없는 사업자 입니다." + vbCr + _
						vbCr + _
						"SystemNum : " + xCPU + vbCr + _
						"사업장명 : " + STRT(sv데모실상호, "") + vbCr + _
						"사업번호 : " + sv데모실사업번호, vbCritical, "키값 범위 밖의 업체")
						Exit For
					ElseIf .Item("TM_new") <> FEncry.F암호걸기(dt.Rows(i).Item("CAPNum") & dt.Rows(i).Item("DEALER_BOSS_RRNO") & dt.Rows(i).Item("RegKey_new")) Then
						MsgBox("TM정보가 다릅니다." + vbCrLf + _
							vbCr + _
							"발행할 수 없는 사업자 입니다." + vbCr + _
							vbCr + _
							"SystemNum : " + xCPU + vbCr + _
							"사업장명 : " + STRT(sv데모실상호, "") + vbCr + _
							"사업번호 : " + sv데모실사업번호, vbCritical, "키값 범위 밖의 업체")
						Exit For
					Else
						Dim MM As String = NullToStr(.Item("키발행코드"))
						' If the first ten characters of 키발행코드 equal today's DTOC4 date, the
						' method returns at once. No file is written and no security-card message
						' is shown.
						If STRT(drLEFT(MM, 10)) = DTOC4(x가상시계) Then
							MsgBox("오늘 이미 핸드폰으로 발행한 키와 같은 업체입니다." + vbCrLf + vbCrLf + _
								"키값은 발행할 수 없습니다." + vbCrLf + _
								"전화로 인식키를 확인하시기 바랍니다.")
							Exit Sub
						End If
						' Recording today's issue here is what makes the same-day check above
						' refuse a second key. An Update failure is caught, and the key file is
						' still sent.
						.Item("키발행코드") = x가상시계
						Try
							myADM.Update(dt)
						Catch ex As Exception
						End Try
						m_OK = i
						Exit For
					End If
				End If
			End With
		Next
		' m_OK remains -1 when no row passed every check, including when an earlier Exit For ended
		' the loop, so those cases also show the security-card message.
		If m_OK > -1 Then
			Dim fs As New System.IO.FileStream(XDIR + "키명령전송.txt", IO.FileMode.Create)
			Dim sr As New System.IO.StreamWriter(fs)
			' The single line is F암호걸기 applied to pieces of xCPU interleaved with pieces of
			' DTOC(x가상시계). FileMode.Create replaces any earlier file.
			sr.WriteLine(FEncry.F암호걸기(SUBS(xCPU, 1, 6) + SUBS(DTOC(x가상시계), 1, 4) + SUBS(xCPU, 7, 6) + SUBS(DTOC(x가상시계), 5, 4)))
			sr.Close()
			Try
				If System.IO.File.Exists(XDIR + "키명령전송.txt") = True Then
					' The last argument, True, lets the copy overwrite an existing KeyUpdate.ini
					' in vDeviceDir on the device.
					Rapi1.CopyFileToDevice(XDIR + "키명령전송.txt", vDeviceDir + "\KeyUpdate.ini", True)
				End If
				MsgBox("키값 전송준비가 끝났습니다," + vbCrLf + _
				"KTP는 최대5초후에 실행됩니다.", MsgBoxStyle.Information, "전송파일 만들기")
			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
			End Try

		Else
			MsgBox("*사업장 보안카드에 해당 System No.가 없습니다." + vbCr + _
			vbCr + _
			"- 보안카드에 새로 번호를 입력해주시기 바랍니다.", MsgBoxStyle.Critical, "보안카드 오류")
		End If

	End Sub

	Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
		PARTSEL(False)
	End Sub

	Private Sub bt복수공급자선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복수공급자선택.Click
		Dim ff As New frm복수공급자등록선택
		ff.ShowDialog()
		ff.Dispose()
	End Sub

	Private Sub btPDA정보_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPDA정보.Click
		Dim v1 As String
		Dim ssi As New SYSTEM_INFO
		Dim mi As New OSVERSIONINFO
		Dim dbsp As New SYSTEM_POWER_STATUS_EX
		Dim msm As New MEMORYSTATUS

		v1 = ""
		Rapi1.GetDeviceSystemInfo(ssi)
		Rapi1.GetDeviceVersion(mi)
		Rapi1.GetDeviceSystemPowerStatus(dbsp)
		Rapi1.GetDeviceMemoryStatus(msm)

		Select Case ssi.wProcessorArchitecture
			Case OpenNETCF.Desktop.Communication.ProcessorArchitecture.Intel
				v1 = "INTEL"
			Case OpenNETCF.Desktop.Communication.ProcessorArchitecture.MIPS
				v1 = "MIPS"
			Case OpenNETCF.Desktop.Communication.ProcessorArchitecture.ARM
				v1 = "ARM"
			Case Else
				v1 = "Device processor architecture name cannot retrieved."
		End Select
		' The upper-cased architecture name is kept in a field, so it remains available after this
		' button handler ends.
		vDevice_ProcessorArchitecture = v1.ToUpper
		v1 = "CPU TYPE : " + v1 + vbCrLf
		v1 += "OS : " & mi.dwMajorVersion & "." & mi.dwMinorVersion & "." & _
			mi.dwBuildNumber & vbCrLf

		' Display status of the batteries 
		v1 += "AC POWER : " & IIf(dbsp.ACLineStatus = 1, "LINE Power", "NO LINE Power") & vbCrLf
		' ACLineStatus 1 means external power. Every other value, including unknown, is shown as
		' "NO LINE Power".
		v1 += "Battery status : " & dbsp.BatteryLifePercent & "%" + vbCrLf

		' dwTotalPhys is in bytes, so dividing by 1024 twice gives megabytes. For example,
		' 67108864 becomes 64.
		v1 += "총 메모리 용량 : " + TRA(msm.dwTotalPhys / 1024 / 1024, "#,##0", "", -1, -1).TrimStart() + "MB" + vbCrLf
		v1 += "시스템 폴더 : " & Rapi1.GetDeviceSystemFolderPath(SystemFolders.Programs)
		tbInfo.Text = v1

	End Sub

End Class
