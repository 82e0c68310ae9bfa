Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports dbconn
Partial Public Class Desk용지택배승인
	Inherits System.Windows.Forms.Form
	Dim iio As Boolean
	''' <summary>
	''' Returns True only when every test passes; any early exit returns the Boolean default False.
	''' A row fails if 배송완료 starts with 취소건, if the 승인 cell's value is not False, or if 송장번호 or 택배코드
	''' is blank. Otherwise it passes only when 출고일자 is filled and drAT returns a positive value for
	''' 출고완료 against 행구분.
	''' </summary>
	Function F유효행(ByVal i As Integer) As Boolean
		If SUBS(FpS.Cells(i, m_열위치.pos("배송완료", True, True)).Text, 1, 5) = "취소건" OrElse Not (FpS.Cells(i, m_열위치.pos("승인", True, True)).Value = False) OrElse FpS.Cells(i, m_열위치.pos("송장번호", True, True)).Text.Trim = "" OrElse FpS.Cells(i, m_열위치.pos("택배코드", True, True)).Text.Trim = "" Then
			Exit Function
		Else
			If FpS.Cells(i, m_열위치.pos("출고일자", True, True)).Text.Trim <> "" Then
				If drAT("출고완료", FpS.Cells(i, m_열위치.pos("행구분", True, True)).Text, False) > 0 Then Return True
			End If
		End If
	End Function
	Private Sub bt택배엑셀_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt택배엑셀.Click
		Dim list As New ArrayList
		Dim s파일명 As String
		Dim s컬럼 As String
		Dim i, cnt As Integer
		Dim xls As Excel.Application
		Dim wb As Excel.Workbook
		Dim sh As Excel.Worksheet
		If MsgBox("택배발송명세를 작성하시겠습니까?", vbYesNo) = vbNo Then Exit Sub
		' The first pass only counts rows so the output array can be sized. A row whose 출고일자 sorts
		' before the DTOC text for ten days ago asks for confirmation, and answering No cancels
		' the whole export.
		For i = 0 To FpS.RowCount - 1
			If F유효행(i) Then
				Dim s출고일자 As String = FpS.Cells(i, m_열위치.pos("출고일자", True, True)).Text
				Dim s송장번호 As String = FpS.Cells(i, m_열위치.pos("송장번호", True, True)).Text
				If DTOC(Today.AddDays(-10), False, 0) > s출고일자 Then
					If MsgBox(s출고일자 & "일자 " & s송장번호 & "에 대해 택배발송명세를 생성하시겠습니까?", vbYesNo, "재출력 필요") = vbNo Then Exit Sub
				End If
				cnt += 1
			End If
		Next
		If cnt = 0 Then
			SIGN("출력할 데이타가 없습니다.", 2D, "", True, False, True)
			Exit Sub
		End If
		' The array has cnt rows and ten columns. The second pass must pick the same rows as the
		' first, so the grid must not change between the two loops.
		Dim 송장출력물(cnt - 1, 9) As Object
		cnt = -1
		For i = 0 To FpS.RowCount - 1
			If F유효행(i) Then
				cnt += 1
				'1. 데이타 설정 
				송장출력물(cnt, 0) = FpS.Cells(i, m_열위치.pos("수령자", True, True)).Text
				송장출력물(cnt, 1) = FpS.Cells(i, m_열위치.pos("우편번호", True, True)).Text
				송장출력물(cnt, 2) = FpS.Cells(i, m_열위치.pos("주소1", True, True)).Text
				송장출력물(cnt, 3) = FpS.Cells(i, m_열위치.pos("주소2", True, True)).Text
				송장출력물(cnt, 4) = FpS.Cells(i, m_열위치.pos("전화1", True, True)).Text
				송장출력물(cnt, 5) = FpS.Cells(i, m_열위치.pos("휴대폰", True, True)).Text
				송장출력물(cnt, 6) = FpS.Cells(i, m_열위치.pos("받는분", True, True)).Text
				송장출력물(cnt, 7) = SUBS(FpS.Cells(i, m_열위치.pos("출고분류", True, True)).Text, 1, 3)
				송장출력물(cnt, 8) = FpS.Cells(i, m_열위치.pos("송장번호", True, True)).Text
				송장출력물(cnt, 9) = FpS.Cells(i, m_열위치.pos("출고수량", True, True)).Text
				' list grows in step with the array rows; after the sheet is written, each entry
				' is read back as the 출고번호 of a master row to update.
				list.Add(FpS.Cells(i, m_열위치.pos("송장번호별출고번호", True, True)).Text)
			End If
		Next
		If xls Is Nothing Then xls = New Excel.ApplicationClass
		If xls Is Nothing Then
			MsgBox("EXCEL이 설치되어 있지 않습니다")
			Exit Sub
		End If
		s파일명 = Application.StartupPath & "\출력\택배발송명세.xls"
		s컬럼 = F컬럼문자(송장출력물.GetUpperBound(1) + 1)
		wb = xls.Workbooks.Add
		sh = xls.Worksheets.Add
		sh.Name = "데이타"
		' The text format is set before the values are written, so Excel keeps postal codes and
		' numbers with leading zeros as text instead of converting them.
		sh.Range("A1", s컬럼 & 1 + 송장출력물.GetUpperBound(0)).NumberFormat = "@"
		sh.Range("A1", s컬럼 & 1 + 송장출력물.GetUpperBound(0)).Value = 송장출력물
		sh.Cells.EntireColumn.AutoFit()
		xls.Visible = True
		' Each marked row gets its own connection and an adapter whose update command comes from
		' OleDbCommandBuilder. 출고건수 is set to 2 and a memo records the branch name and the time
		' from x가상시계.
		For i = 0 To list.Count - 1
			' The grid text is converted implicitly, so a blank or non-numeric cell throws here.
			Dim 번호 As Integer = list(i)
			Dim conn As New OleDbConnection(HostConnStr)
			Dim da As New OleDbDataAdapter("Select * from 출고마스터 where 출고번호=" & 번호, conn)
			Dim cb As New OleDbCommandBuilder(da)
			Dim dt As New DataTable
			da.Fill(dt)
			If dt.Rows.Count > 0 Then
				With dt.Rows(0)
					.Item("출고건수") = "2"
					.Item("택배발송메모") = xJIGWON명 & "(지점) 이 " & Format(x가상시계, "yy/MM/dd HH:mm")
					da.Update(dt)
				End With
			End If
		Next
		' Clears iio and makes the same search call the refresh button makes.
		iio = False
		Call search("")
	End Sub
	''' <summary>
	''' Builds a one- or two-letter Excel column name by treating an exact multiple of 26 as Z of
	''' the previous letter. With drMOD giving n mod 26: 10 gives J, 28 gives quotient 1 and
	''' remainder 2, so AB, and 52 gives quotient 2 and remainder 0, which becomes 1 and 26, so AZ.
	''' </summary>
	Function F컬럼문자(ByVal nCol갯수 As Integer) As String
		Dim cntInt As Integer = Int(nCol갯수 / 26)
		Dim cntMOD As Integer = drMOD(nCol갯수, 26)
		If cntMOD = 0 Then
			cntInt -= 1
			cntMOD = 26
		End If
		If nCol갯수 <= 26 Then
			Return Chr(64 + cntMOD)
		Else
			Return Chr(64 + cntInt) & Chr(64 + cntMOD)
		End If
	End Function
	Private Sub bt새로고침_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt새로고침.Click
		Call search("")
	End Sub
	Private Sub bt송장번호불러오기_Click(ByVal sender As System.Object, ByVal ea As System.EventArgs) Handles bt송장번호불러오기.Click
		Dim Fdlg As New OpenFileDialog
		Fdlg.InitialDirectory = ""
		Fdlg.Filter = "한진택배 업로드파일(*.xls)|*.xls"
		Fdlg.Multiselect = False
		If Fdlg.ShowDialog() <> DialogResult.OK Then Exit Sub
		Dim file As String = Fdlg.FileName
		' The chosen file is rejected when drAT returns 0 for the selected date's DTOC text within
		' the file path.
		If drAT(DTOC(dt송장번호.Value, True, 0), file, False) = 0 Then
			MsgBox("날짜가 정확하지않습니다.")
			Exit Sub
		End If
		Try
			If Fp외부.IsExcelFile(file) Then
				' The sheet is cleared and set to text cells before loading, so tracking numbers
				' are read as text.
				Fp외부.Sheets(0).RowCount = 0
				Fp외부.Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell
				Fp외부.OpenExcel(file, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)
				' Only the first worksheet is kept; the loops below read Sheets(0) alone.
				For i As Integer = Fp외부.Sheets.Count - 1 To 1 Step -1
					Fp외부.Sheets.RemoveAt(i)
				Next
				With Fp외부.Sheets(0)
					' Data starts at row index 3. The sheet is cut off just after the first row
					' whose columns 0 and 1 are both blank.
					For i As Integer = 3 To .RowCount - 1
						If .Cells(i, 0).Text.Trim = "" And .Cells(i, 1).Text.Trim = "" Then
							.RowCount = i + 1
							Exit For
						End If
					Next
				End With
			Else
				MsgBox("올바른 엑셀파일이 아닙니다.")
				Exit Sub
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "파일읽기오류")
			Exit Sub
		End Try
		Dim al_주문번호 As New ArrayList
		Dim al_주문번호_분류 As New ArrayList
		Dim al As New ArrayList
		Dim s주문번호, s출고분류 As String
		Dim s택배코드 As String
		With Fp외부.Sheets(0)
			' Reads column 6 as category, column 10 as order number with its last three characters
			' dropped, and column 4 as tracking code. Only rows with a code are kept, in two
			' parallel lists. For example, category A and order 12345001 give the key A12345.
			For i As Integer = 3 To .RowCount - 1
				s출고분류 = .Cells(i, 6).Text.Trim
				s주문번호 = .Cells(i, 10).Text.Trim
				s주문번호 = SUBS(s주문번호, 1, s주문번호.Length - 3)
				s택배코드 = .Cells(i, 4).Text.Trim
				If s택배코드 <> "" Then
					al_주문번호.Add(.Cells(i, 4).Text.Trim)
					al_주문번호_분류.Add(s출고분류 & s주문번호)
				End If
			Next
		End With
		Dim conn As New OleDbConnection(HostConnStr)
		Dim dt As New DataTable
		Dim cmd As OleDbCommand = conn.CreateCommand
		Try
			conn.Open()
			' Loads every shipment with the selected 출고일자. The transaction is begun afterwards on
			' the same open connection.
			Dim da As New OleDbDataAdapter( _
			  "select 출고번호, 상태,분류,주문번호,출고건수,해운담당자,택배코드,행구분,배송메모,출고일자 from 출고마스터 where 출고일자=?", conn)
			da.SelectCommand.Parameters.AddWithValue("?", DTOC(dt송장번호.Value, False, 0))
			da.Fill(dt)
			Dim trn As OleDbTransaction = conn.BeginTransaction
			cmd.Transaction = trn
			For i As Integer = 0 To dt.Rows.Count - 1
				With dt.Rows(i)
					Dim s출고번호 As String = NullToStr(.Item("출고번호"))
					Dim s상태 As String = NullToStr(.Item("상태"))
					s출고분류 = NullToStr(.Item("분류"))
					s주문번호 = NullToStr(.Item("주문번호")).Trim
					s주문번호 = SUBS(s주문번호, 1, s주문번호.Length - 3)
					s택배코드 = NullToStr(.Item("택배코드"))
					Dim s행구분 As String = NullToStr(.Item("행구분"))
					Dim s배송메모 As String = NullToStr(.Item("배송메모"))
					Dim s출고건수 As Integer = .Item("출고건수")
					' The database key is built with the same three-character trim as the
					' spreadsheet key. IndexOf returns the first match, so a duplicated key in the
					' spreadsheet uses its first tracking code.
					Dim idx As Integer = al_주문번호_분류.IndexOf(s출고분류 + s주문번호)
					' Only rows with no 택배코드 yet are filled, so importing the same file again does
					' not overwrite codes already assigned.
					If idx > -1 And (s상태 = "작업준비" Or s상태 = "출고준비") And NullToStr(.Item("출고일자")) = DTOC(dt송장번호.Value, False, 0) And s택배코드 = "" Then
						s택배코드 = al_주문번호(idx)
						If drLEFT(s배송메모, 2) = "수량" Then
							' Element 2 (배송메모) is later written to the 전화번호 field and element 3
							' (the tracking code) to the message text.
							al.Add(New String() {s출고분류, s행구분, s배송메모, s택배코드})
						End If
						cmd.CommandText = "Update 출고마스터 Set 택배코드=? , 상태='출고준비',배송메모=?," _
						& "출고건수=? where 출고번호=?"
						cmd.Parameters.Clear()
						cmd.Parameters.AddWithValue("?", s택배코드)
						cmd.Parameters.AddWithValue("?", xJIGWON명 & "(지점) 이 " & Format(x가상시계, "yy/MM/dd HH:mm") & " 시점에서 택배엑셀하여 택배코드(송장번호)가 입력됨")
						cmd.Parameters.AddWithValue("?", s출고건수)
						cmd.Parameters.AddWithValue("?", .Item("출고번호"))
						cmd.ExecuteNonQuery()
					End If
				End With
			Next
			trn.Commit()
		Catch ex1 As Exception
			MsgBox(ex1.Message)
			Exit Sub
		Finally
			conn.Close()
		End Try
		' SMS rows are queued only after the commit succeeds; a failure above exits before this
		' call.
		F택배엑셀파일_로그(al)
		Call search("")
	End Sub
	''' <summary>
	''' Inserts one row per queued entry into SMS발송리스트. OleDb binds ? placeholders by position, so
	''' the parameter order matters, not the bracketed names.
	''' </summary>
	Private Sub F택배엑셀파일_로그(ByVal al As ArrayList)
		Dim conn2 As New OleDbConnection(SMSConnStr)
		conn2.Open()
		Dim k As Integer
		Dim cmd2 As OleDbCommand = conn2.CreateCommand
		Dim sSQL As String
		cmd2 = conn2.CreateCommand
		cmd2.Parameters.Add("[전화번호]", OleDbType.VarChar, 20)
		cmd2.Parameters.Add("[전화번호 2]", OleDbType.VarChar, 20)
		cmd2.Parameters.Add("[내역]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[내역 2]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[내역 3]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[내역 4]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[내역 5]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[내역 6]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[내역 7]", OleDbType.VarChar, 160)
		cmd2.Parameters.Add("[PC]", OleDbType.VarChar)
		cmd2.Parameters.Add("[CID]", OleDbType.VarChar)
		Dim s벤더 As String = "iMSNET"
		Try
			For k = 0 To al.Count - 1
				cmd2.Parameters(0).Value = al(k)(2)
				cmd2.Parameters(1).Value = s벤더
				sSQL = "택배발송 " & al(k)(1) & " "
				sSQL = sSQL & al(k)(3) & " "
				' When prtLEN reports more than 79 for the message, 행구분 is cut to its first four
				' characters followed by two dots.
				If prtLEN(sSQL) > 79 Then
					sSQL = "택배발송 " & drLEFT(al(k)(1), 4) & ".."
					sSQL = sSQL & al(k)(3) & " "
				End If
				cmd2.Parameters(2).Value = sSQL
				cmd2.Parameters(3).Value = ""
				cmd2.Parameters(4).Value = ""
				cmd2.Parameters(5).Value = ""
				cmd2.Parameters(6).Value = ""
				' The parameter for PC carries xCPU, and the one for CID carries the fixed
				' 택배발송 label.
				cmd2.Parameters(7).Value = ""
				cmd2.Parameters(8).Value = ""
				cmd2.Parameters(9).Value = xCPU
				cmd2.Parameters(10).Value = "택배발송"
				cmd2.CommandText = "insert into SMS발송리스트 ([전화번호],[전화번호 2],[내역],[내역 2],[내역 3],[내역 4],[내역 5],[내역 6],[내역 7],PC,CID ) values (?,?,?,?,?,?,?,?,?,?,?)"
				cmd2.ExecuteNonQuery()
			Next
		Catch ex As Exception
			MsgBox(ex.Message)
			Exit Sub
		Finally
			conn2.Close()
		End Try
		MsgBox(al.Count & "건 택배발송로그작성을 저장하였습니다.")
	End Sub
End Class
