Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb

Partial Public Class DeskASstat
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' duda0 is one shared adapter that both the click handler and vbWrite replace with each query,
	''' so it only ever holds the adapter of the latest query.
	''' </summary>
	Dim duda0 As OleDbDataAdapter
	''' <summary>
	''' Both timer handlers exit at once while bLoadCompleted is False.
	''' </summary>
	Dim bLoadCompleted As Boolean
	Dim Fp개별주문 As fp유틸
''' <summary>
''' Reads the start number from the copy connection, loads the rows up to that number from the
''' HostTaxNewConnStr side, then walks both tables by the same row index; a SyncNum mismatch stops
''' the check with a message, and a TaxPgID mismatch hands that ID to vbWrite for a column-by-column
''' check.
''' </summary>
Private Sub bt싱크오류체크_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt싱크오류체크.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
	Dim conn As New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
	Dim conn원장 As System.Data.OleDb.OleDbConnection
	conn원장 = New System.Data.OleDb.OleDbConnection(config.HostTax싱크ConnStr복사)
	
	Dim sql1본사val As String
	sql1본사val = "SELECT bigo,TblName,val FROM tbl기본값 WHERE (bigo='싱크시작번호' or bigo='싱크마지막레코드')"
	conn원장.Open()
	Try
	Dim sql1val As String = sql1본사val & " AND tblname='시작번호'"
	duda0 = New OleDbDataAdapter(sql1val, conn원장)
	Dim rs원장 As New DataTable
	duda0.Fill(rs원장)
	' mx is the val of the first returned row, and the next query keeps TaxPgID values up to and
	' including it.
	Dim mx As Integer = rs원장.Rows(0)!val
	Dim sql2 As String = "SELECT * FROM 싱크DB1 WHERE TaxPgID<=" & mx & " ORDER BY TaxPgID"
	duda0 = New OleDbDataAdapter(sql2, conn)
	
	Dim rs As New DataTable
	duda0.Fill(rs)
	duda0 = New OleDbDataAdapter(sql2, conn원장)
	rs원장 = New DataTable
	duda0.Fill(rs원장)
	Dim i As Integer
	For i = 0 To rs.Rows.Count - 1
		If rs.Rows(i)!TaxPgID <> rs원장.Rows(i)!SyncNum Then
			MsgBox("초기화로 싱크번호가 겹칩니다 지워주세요.")
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Exit Sub
		ElseIf rs.Rows(i)!TaxPgID <> rs원장.Rows(i)!TaxPgID Then
			' vbWrite returns its True/False as a String, and CBool turns it back, so only a No
			' answer in vbWrite ends the whole check.
			If Not CBool(vbWrite(rs.Rows(i)!TaxPgID)) Then
				Me.Cursor = System.Windows.Forms.Cursors.Arrow
				Exit Sub
			End If
		End If
	Next i
	
	'본사의 마지막 쿼리
	If rs.Rows.Count = 0 Then
		Me.Cursor = System.Windows.Forms.Cursors.Arrow
		Exit Sub
	End If
	sql2 = "SELECT * FROM 싱크DB1 WHERE TaxPgID=" & rs.Rows(rs.Rows.Count - 1)!TaxPgID
	' The TaxPgID comes from the last row of rs, which holds at least one row at this
	' point.
	duda0 = New OleDbDataAdapter(sql2, conn원장)
	rs원장 = New DataTable
	duda0.Fill(rs원장)
	conn원장.Close()
	
	Me.Cursor = System.Windows.Forms.Cursors.Arrow
	' The Val of the fetched row is reshaped by vb모두맞을시처리문자열 before it is shown.
	MsgBox(vb모두맞을시처리문자열(rs원장.Rows(0)!Val) & "번까지 싱크가 맞습니다.", MsgBoxStyle.Information, "과거구매처리및 입력오류 체크")
	Finally
		conn원장.Close()
	End Try

End Sub
	''' <summary>
	''' Loads the row for argTaxPgID from each connection and compares the columns in the order of
	''' rs원장, with 주문번호 and SyncNum compared as numbers and the rest as strings; at the first
	''' difference it shows both values and asks, then returns False on No and True on Yes or when
	''' nothing differs.
	''' </summary>
	Private Function vbWrite(ByVal argTaxPgID As Integer) As String
		'본사와 원장의 데이타를 모두 읽어서 행단위비교 동등한지 확인
		Dim rs본사 As DataTable
		Dim rs원장 As DataTable
		Dim sql As String
		Dim j As Integer
		Dim vb본사 As Object
		Dim vb원장 As Object
		Dim rowsCnt As Integer
		Dim colCnt As Integer
		Dim Row As System.Data.DataRow
		Dim Col0 As String
		Dim conn본사 As System.Data.OleDb.OleDbConnection
		Dim conn원장 As System.Data.OleDb.OleDbConnection
		conn본사 = New System.Data.OleDb.OleDbConnection(config.HostTax싱크ConnStr복사)
		sql = "SELECT * FROM 싱크DB1  WHERE taxPgID =" & argTaxPgID
		duda0 = New OleDbDataAdapter(sql, conn본사)
		rs본사 = New DataTable
		duda0.Fill(rs본사)
		conn원장 = New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
		sql = "SELECT * FROM 싱크DB1  WHERE taxPgID =" & argTaxPgID
		duda0 = New OleDbDataAdapter(sql, conn원장)
		rs원장 = New DataTable
		duda0.Fill(rs원장)

		' rs원장 must contain a row 0; an empty rs본사 is compared as one blank row.
		If rs본사.Rows.Count = 0 Then rs본사.Rows.Add(rs본사.NewRow())
		colCnt = rs원장.Columns.Count - 1
		For j = 0 To colCnt
			Col0 = rs원장.Columns(j).ColumnName
			Select Case Col0
				Case "주문번호", "SyncNum"
					vb원장 = util.NullToNum(rs원장.Rows(0)(Col0))
					vb본사 = util.NullToNum(rs본사.Rows(0)(Col0))
				Case Else
					vb원장 = util.NullToStr(rs원장.Rows(0)(Col0))
					vb본사 = util.NullToStr(rs본사.Rows(0)(Col0))
			End Select
			If vb원장 <> vb본사 Then
				Row = rs원장.Rows(0)
				If MsgBox(vb모두맞을시처리문자열(Row!SyncNum) & vbLf & Row!회사명 & vbLf & Row!주문번호 & vbLf & _
				"확인요망 " & Col0 & " HEAD " & vb원장 & " LINE " & vb본사 & vbLf & vbLf & "주문취소로 처리합니다", MsgBoxStyle.YesNo, "본사와 메모리에 차이입니다 " & rowsCnt & " 값" & argTaxPgID) = MsgBoxResult.No Then
					Return False
				End If
				Exit For
			End If
		Next
		Return True
	End Function
	''' <summary>
	''' Cuts the digit string at fixed positions, e.g. "12345678901234" becomes
	''' "1234년56월78일90시12분34".
	''' </summary>
	Private Function vb모두맞을시처리문자열(ByVal argVal As String) As String
		Dim Out(10) As String
		' Blank input returns an empty string before any cutting.
		If argVal.Trim.Length = 0 Then
			Return ""
		Else
			Out(0) = util.SUBS(argVal, 1, 4)
			Out(1) = "년"
			Out(2) = util.SUBS(argVal, 5, 2)
			Out(3) = "월"
			Out(4) = util.SUBS(argVal, 7, 2)
		End If
		Out(5) = "일"
		Out(6) = util.SUBS(argVal, 9, 2)
		Out(7) = "시"
		Out(8) = util.SUBS(argVal, 11, 2)
		Out(9) = "분"
		Out(10) = util.SUBS(argVal, 13, 2)
		Return String.Concat(Out)
	End Function
Private Sub bt전담직원_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt전담직원.Click

	' Saves the 홈페이지ID text of the active row under 전담직원 through svWrite, then reloads through
	' 매장부여(False).
	Call svWrite("전담직원", Fp직원별S.Cells(Fp직원별S.ActiveRowIndex, Fp개별주문.pos("홈페이지ID", True, True)).Text, False, "")
	Call 매장부여(False)

End Sub
Private Sub tm갱신요청_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm갱신요청.Tick
	If ck자동갱신.Checked = False Then Exit Sub
	If bLoadCompleted = False Then Exit Sub
	' Both timers stop so that neither can tick again until 매장부여 returns, and then only tm통화시간기록됨
	' is started again.
	tm갱신요청.Stop()
	tm통화시간기록됨.Stop()
	매장부여(False)
	Call tm통화시간기록됨.Start()
End Sub


Private Sub tm통화시간기록됨_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tm통화시간기록됨.Tick
	If bLoadCompleted = False Then Exit Sub
	' The flag is cleared as soon as it is read, so each recorded call time restarts tm갱신요청 once,
	' and the refresh comes on that timer's next tick if auto-refresh is checked.
	If xHas통화시간방금기록됨 = False Then Exit Sub
	xHas통화시간방금기록됨 = False
	tm갱신요청.Stop()
	tm갱신요청.Start()
End Sub

End Class
