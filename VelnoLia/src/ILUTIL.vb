' Shared helpers for voucher entry: the next voucher number from MAX(ANum) queries, date checks
' against per-user passes and the virtual clock, unit-price lookup through a price dialog
' (desktop) or price history (web, Dr_Web), amount and VAT from quantity, price and tax settings,
' and account pickers over config.GURARR and config.BIARR through frmGURSEL2. Most decisions read
' global settings on config, while the web overloads read the same kinds of settings from the
' Dr_Web they are given. Price lookups run PriceConv to PRICE_RET to F전표단가1원단위, and OrderPrice8
' either prices a whole list through PRICE_RET8 or one item at a time through the web PRICE_RET.
' GTIT확인 and GTIT전표비고 leave a RowFilter on the table's DefaultView, and OrderPrice8 closes
' oDr.Conn on every path that returns True.
Imports System.Data
Imports System.Data.OleDb

Module ILUTIL
	Public 단가재계산_해당전표이전정보 As String = "", al복사읽기 As New ArrayList, kind복사읽기 As Int32 '-------------------------------------------------<
	Public a지점관련전표() As Int32 = {16, 17, 18, 19, 20, 22, 23, 26, 27, 28, 31}
	Public a부가세Lock전표() As Integer = {10, 15, 27, 26, 17, 18}
	''' <summary>
	''' Holds 23 labels, with empty strings in the eighth and ninth places; aInWorkKind below has
	''' the same count, so entries line up by position.
	''' </summary>
	Public aInWork() As String = {"견적서", "주문서", "주문전표", "주문픽업", "매출", "매입", "매출(취소)", "", "", "매입(취소)", _
	"입금", "출금", "통장이체", "장기어음", "단기어음", "수취어음", "어음교환", "어음결제", "어음배서", "반품어음", _
	"실사", "카드", "자동어음"}
	''' <summary>
	''' 23 kind numbers, one per aInWork label at the same position.
	''' </summary>
	Public aInWorkKind() As Integer = {1, 2, 3, 4, 10, 14, 13, 21, 15, 16, 20, 17, 18, 26, 27, 24, 25, 19, 22, 23, 32, 7, 8}
	Public aInWorkKind권한() As Boolean
	Public aComKind() As String
	Public aComKind원본() As String = {"수수료매출", "수수료매입", "사용조정(+)", "사용조정(-)", "어음조정(+)", "어음조정(-)", "받을어음조정(+)", "받을어음조정(-)", "임대수주", "임대출고", _
	"임대번호수주", "임대번호출고", "지급어음조정(+)", "지급어음조정(-)", "미수조정(+)", "미수조정(-)", "부실기계소모품개체등록", "부실기계소모품수주(-)", "부실기계소모품출고(+)", "부실기계소모품설치", "부실기계소모품철거", _
	"유형자산개체등록", "지수"}
	Public aComKind제품별콤보() As String
	Public a거래표출력방법() As String = {"건별보따리", "건별합본", "입금건별합본", "전화문자연동", "거래처이동", "자동", "단가"}
	''' <summary>
	''' True when ASCAN finds kind among 5, 6, 7, 8, 11, 12, 29 and 30; otherwise the result keeps
	''' its default False.
	''' </summary>
	Function isACC(kind As Integer) As Boolean
		If ASCAN({5, 6, 7, 8, 11, 12, 29, 30}, kind) > -1 Then
			isACC = True
		End If
	End Function
	''' <summary>
	''' Next voucher number for mdate: one above the highest ANUM in ACC for that date (also
	''' filtered by MonthNo from the first two characters of mdate), then pushed above the highest
	''' ANUM for the same date in the table named by config.xID. Example: ACC max 12 with own-table
	''' max 15 gives 16; own-table max 9 leaves 13.
	''' </summary>
	Function F신규번호Simple(사용금지 As Boolean, ParamConn As OleDbConnection, mdate As String) As Integer
		Dim vSql As String
		' Doubles any single quote so mdate stays inside the quoted SQL literals built below.
		mdate = Replace(mdate, "'", "''")
		vSql = "SELECT MAX(ANUM) AS C1 FROM ACC WHERE MonthNo = " & drLEFT(mdate, 2) & " AND ADATE = '" & mdate & "'"
		Dim adpt As New OleDbDataAdapter(vSql, ParamConn)
		Dim dt As New DataTable
		adpt.Fill(dt)
		If dt.Rows.Count > 0 Then
			' A MAX that is not positive, as for a date with no vouchers yet, starts numbering at
			' 1.
			If NullToNum(dt.Rows(0)(0)) > 0 Then
				F신규번호Simple = NullToNum(dt.Rows(0)(0)) + 1
			Else
				F신규번호Simple = 1
			End If
		Else
			F신규번호Simple = 1
		End If
		'-----------------------------------------------------------
		vSql = "SELECT MAX(ANUM) AS C1 FROM " & config.xID & " WHERE ADATE = '" & mdate & "'"
		adpt = New OleDbDataAdapter(vSql, ParamConn)
		dt = New DataTable
		adpt.Fill(dt)
		If dt.Rows.Count > 0 Then
			' The second table can only raise the candidate, never lower it: its max replaces the
			' result only when it is at least the current candidate.
			If NullToNum(dt.Rows(0)(0)) >= F신규번호Simple Then F신규번호Simple = NullToNum(dt.Rows(0)(0)) + 1
		Else
			F신규번호Simple = 1
		End If
	End Function
	''' <summary>
	''' Web counterpart of the numbering routine, reading its settings, ID and connection from oDr
	''' instead of config. With a usable range (cfgFCODE_JUNN below cfgFCODE_JUN2, both positive) it
	''' numbers inside that range; otherwise it numbers by a LIKE pattern on ANum chosen by svJUNNO.
	''' </summary>
	Function F신규번호(oDr As Dr_Web, mdate As String) As Integer
		Dim vSql As String, adptr As OleDbDataAdapter, dt As DataTable
		Dim cid As String = oDr.xID
		Dim lastnum As Integer, curnum As Integer, lastkey As String
		Dim cm As OleDb.OleDbCommand = oDr.Conn.CreateCommand
		' Doubles single quotes so mdate can sit inside the quoted literals of every query below.
		mdate = Replace(mdate, "'", "''")
		'-------------------------------------------------------------------
		If oDr.cfgFCODE_JUNN < oDr.cfgFCODE_JUN2 And oDr.cfgFCODE_JUNN > 0 And oDr.cfgFCODE_JUN2 > 0 Then
			'--------------------------------------------------------------
			cm.CommandText = "SELECT MAX(ANum) FROM ACC WHERE MonthNo = " & drLEFT(mdate, 2) & " AND ADate = '" & mdate & "' AND ANum BETWEEN " & oDr.cfgFCODE_JUNN & " AND " & oDr.cfgFCODE_JUN2
			' Range mode: highest ANum already used on this date within the range, for all IDs; a
			' zero result means the range is still empty.
			lastnum = NullToNum(cm.ExecuteScalar)
			' An empty range starts at cfgFCODE_JUNN itself rather than at 1.
			If lastnum = 0 Then lastnum = oDr.cfgFCODE_JUNN Else lastnum += 1
			'---------------------------------------------------------------
			cm.CommandText = "SELECT MAX(ANUM) AS C1 FROM ACC WHERE ADATE = '" & mdate & "' AND ID = '" & cid & "' AND ANum Between " & oDr.cfgFCODE_JUNN & " And " & oDr.cfgFCODE_JUN2
			' Same range, restricted to this ID's rows; it pushes the candidate past this ID's own
			' maximum when that is higher.
			curnum = NullToNum(cm.ExecuteScalar)
			If curnum > 0 Then
				If curnum >= lastnum Then lastnum = curnum + 1
			End If
			' A used-up range holds the result at its upper bound. Example: range 100 to 199 with
			' max 150 gives 151; with max 199 the candidate 200 is set back to 199.
			If lastnum < oDr.cfgFCODE_JUNN Or lastnum > oDr.cfgFCODE_JUN2 Then lastnum = oDr.cfgFCODE_JUN2
			' The range result is final; the pattern-based numbering below is skipped.
			GoTo LABEL1
		End If
		' Pattern mode: only ANum values containing '-prefix-' count, where the prefix is the
		' first 5 characters of mdate (svJUNNO 1), the first 2 (svJUNNO 2) or all of mdate (any
		' other value).
		Select Case oDr.svJUNNO
			Case 1 : lastkey = " AND ANum LIKE '%-" & drLEFT(mdate, 5) & "-%'"
			Case 2 : lastkey = " AND ANum LIKE '%-" & drLEFT(mdate, 2) & "-%'"
			Case Else : lastkey = " AND ANum LIKE '%-" & mdate & "-%'"
		End Select
		' The ACC table name carries the first two characters of mdate inside braces, in the same
		' form as the other braced table names in this module.
		vSql = "SELECT MAX(ANum) AS C1 FROM {ACC" & drLEFT(mdate, 2) & "} WHERE ANum IS NOT NULL" & lastkey
		adptr = New OleDb.OleDbDataAdapter(vSql, oDr.Conn)
		dt = New DataTable
		adptr.Fill(dt)
		If dt.Rows.Count > 0 Then
			If NullToNum(dt.Rows(0)(0)) > 0 Then lastnum = NullToNum(dt.Rows(0)(0)) + 1 Else lastnum = 1
		Else
			lastnum = 1
		End If
		' The table named by cid is checked the same way; as in range mode it can only raise the
		' candidate.
		vSql = "SELECT MAX(ANUM) AS C1 FROM {" & cid & "} WHERE ANUM IS NOT NULL" & lastkey
		adptr = New OleDb.OleDbDataAdapter(vSql, oDr.Conn)
		dt = New DataTable
		adptr.Fill(dt)
		If dt.Rows.Count > 0 Then
			If NullToNum(dt.Rows(0)(0)) >= lastnum Then lastnum = NullToNum(dt.Rows(0)(0)) + 1
		Else
			lastnum = 1
		End If
		'------------------------------------------------------------------------------------
LABEL1:
		F신규번호 = lastnum
	End Function
	''' <summary>
	''' Desktop overload with the same two modes, reading settings from config and the ID table from
	''' config.xID. Range mode applies only when both bounds are also within 99999, and the returned
	''' number is capped at 99999.
	''' </summary>
	Function F신규번호(ParamConn As OleDbConnection, mdate As String) As Integer
		Dim cm As OleDb.OleDbCommand, vSql As String, lastnum As Integer, curnum As Integer, ANUM_MAX As String, lastkey As String
		Dim tDt As OleDb.OleDbDataAdapter, tDt2 As DataTable
		' Used only for its Maximum of 99999, the ceiling for the range bounds and for the
		' returned number.
		Dim nud As New NumericUpDown : nud.Maximum = 99999
		mdate = Replace(mdate, "'", "''")
		lastkey = config.xID
		cm = ParamConn.CreateCommand
		If config.cfgFCODE_JUNN < config.cfgFCODE_JUN2 And config.cfgFCODE_JUNN > 0 And config.cfgFCODE_JUN2 > 0 And config.cfgFCODE_JUNN <= nud.Maximum And config.cfgFCODE_JUN2 <= nud.Maximum Then
			cm.CommandText = "SELECT MAX(ANum) FROM ACC WHERE MonthNo = " & drLEFT(mdate, 2) & " AND ADate = '" & mdate & "' AND ANum BETWEEN " & config.cfgFCODE_JUNN & " AND " & config.cfgFCODE_JUN2
			lastnum = NullToNum(cm.ExecuteScalar)
			If lastnum = 0 Then lastnum = config.cfgFCODE_JUNN Else lastnum += 1
			cm.CommandText = "SELECT MAX(ANUM) AS C1 FROM ACC WHERE ADATE = '" & mdate & "' AND ID = '" & lastkey & "' AND ANum Between " & config.cfgFCODE_JUNN & " And " & config.cfgFCODE_JUN2
			curnum = NullToNum(cm.ExecuteScalar)
			If curnum > 0 Then
				If curnum >= lastnum Then lastnum = curnum + 1
			End If
			If lastnum < config.cfgFCODE_JUNN Or lastnum > config.cfgFCODE_JUN2 Then lastnum = config.cfgFCODE_JUN2
		Else
			Select Case config.svJUNNO
				Case 1 : ANUM_MAX = " AND ANum LIKE '%-" & drLEFT(mdate, 5) & "-%'"
				Case 2 : ANUM_MAX = " AND ANum LIKE '%-" & drLEFT(mdate, 2) & "-%'"
				Case Else : ANUM_MAX = " AND ANum LIKE '%-" & mdate & "-%'"
			End Select
			vSql = "SELECT MAX(ANum) AS C1 FROM {ACC" & drLEFT(mdate, 2) & "} WHERE ANum IS NOT NULL" & ANUM_MAX
			tDt = New OleDbDataAdapter(vSql, ParamConn)
			tDt2 = New DataTable
			Try
				tDt.Fill(tDt2)
			Catch ex As Exception
				' If the first pattern-mode query fails, the error text is shown and the function
				' returns -1 without running the second query.
				MsgBox("전표번호가져오기에러:" & ex.Message)
				lastnum = -1 : GoTo LABEL1
			End Try
			If tDt2.Rows.Count > 0 Then
				If NullToNum(tDt2.Rows(0)(0)) > 0 Then lastnum = NullToNum(tDt2.Rows(0)(0)) + 1 Else lastnum = 1
			Else
				lastnum = 1
			End If
			vSql = "SELECT MAX(ANUM) AS C1 FROM {" & lastkey & "} WHERE ANUM IS NOT NULL" & ANUM_MAX
			tDt = New OleDbDataAdapter(vSql, ParamConn)
			tDt2 = New DataTable
			tDt.Fill(tDt2)
			If tDt2.Rows.Count > 0 Then
				If NullToNum(tDt2.Rows(0)(0)) >= lastnum Then lastnum = NullToNum(tDt2.Rows(0)(0)) + 1
			Else
				lastnum = 1
			End If
		End If
LABEL1:
		' Example: a computed 100000 is returned as 99999; the -1 error value passes through
		' unchanged.
		If lastnum > nud.Maximum Then lastnum = nud.Maximum
		F신규번호 = lastnum
	End Function
	''' <summary>
	''' Returns the GTIT text of the first row matching date, number, kind and customer, from its
	''' third character on as SUBS takes it, or an empty string when none matches. The filter is set
	''' on dtGTIT.DefaultView and stays after return, so other readers of that view see only the
	''' matching rows until the filter changes.
	''' </summary>
	Function GTIT확인(dtGTIT As DataTable, ddate As String, dno As Integer, kind As Integer, cust As Integer) As String
		'==============================================================
		Dim dv As DataView = dtGTIT.DefaultView
		' ddate is placed between quotes as is, so a single quote inside it would break the filter
		' expression.
		dv.RowFilter = "DATE = '" & ddate & "' AND NUM = " & dno & " AND KIND = " & kind & " AND CUST = " & cust & ""
		If dtGTIT.DefaultView.Count > 0 Then GTIT확인 = SUBS(dtGTIT.DefaultView(0)("GTIT"), 3, 10000000) Else GTIT확인 = ""
	End Function
	''' <summary>
	''' Same lookup as GTIT확인, but returns column cField of the first match as text; the RowFilter
	''' likewise stays on the DefaultView.
	''' </summary>
	Function GTIT전표비고(dtGTIT As DataTable, ddate As String, dno As Integer, kind As Integer, cust As Integer, _
	cField As String) As String
		'==============================================================
		Dim dv As DataView = dtGTIT.DefaultView
		dv.RowFilter = "DATE = '" & ddate & "' AND NUM = " & dno & " AND KIND = " & kind & " AND CUST = " & cust
		If dtGTIT.DefaultView.Count > 0 Then GTIT전표비고 = NullToStr(dtGTIT.DefaultView(0)(cField)) Else GTIT전표비고 = ""
	End Function
	''' <summary>
	''' Splits a memo string around the markers '(원:' and '(주문' and returns the part named by
	''' cFIELD. '적요' is everything before '(원:', '원산지' the text inside that marker's parentheses,
	''' '주문' the part of the prefix after the ')' that drAT finds in it, and '비고' and '거래번호' the
	''' parts of the prefix before and after '(주문'. Any other cFIELD returns the memo unchanged.
	''' </summary>
	Function F전표적요_lanlezo(c적요 As String, cFIELD As String) As String
		Dim i1 As Integer, s1 As String, i2 As Integer, i원산지 As Integer, i주문 As Integer, s2 As String
		i1 = drAT("(원:", c적요, False)
		s1 = SUBS(c적요, 1, i1 - 1)
		i2 = drAT(")", s1, True)
		i원산지 = drAT("(원:", c적요, False)
		i주문 = drAT("(주문", c적요, False)
		s2 = SUBS(c적요, 1, i원산지 - 1)
		If i2 = 0 Then i2 = drAT(")", s1, True)
		Select Case cFIELD
			Case "적요"
				' Without an '(원:' marker the whole memo counts as 적요.
				If i원산지 = 0 Then
					F전표적요_lanlezo = c적요
				Else
					F전표적요_lanlezo = SUBS(c적요, 1, i원산지 - 1)
				End If
				Exit Function
			Case "원산지"
				If i원산지 = 0 Then F전표적요_lanlezo = "" : Exit Function
				' The closing ')' is searched from the marker onward, so a ')' earlier in the memo
				' is ignored; with no closing ')' the result is empty.
				Dim i닫기 As Integer = InStr(i원산지, c적요, ")")
				If i닫기 = 0 Then F전표적요_lanlezo = "" : Exit Function
				F전표적요_lanlezo = SUBS(c적요, i원산지 + 1, i닫기 - i원산지 - 1)
				Exit Function
			Case "주문"
				' With no ')' found in the prefix, '주문' returns the whole memo.
				If i2 = 0 Then
					F전표적요_lanlezo = c적요
				Else
					F전표적요_lanlezo = SUBS(s1, i2 + 1, 10000000)
				End If
				Exit Function
			Case "비고"
				F전표적요_lanlezo = SUBS(s2, 1, i주문 - 1)
			Case "거래번호"
				F전표적요_lanlezo = SUBS(s2, i주문 + 1, 10000000)
			Case Else
				F전표적요_lanlezo = c적요
		End Select
	End Function
	''' <summary>
	''' Returns what follows the space that drAT locates in c적요, or an empty string when there is no
	''' space.
	''' </summary>
	Function F적요공백_뒤(c적요 As String) As String
		Dim intNum As Integer
		intNum = drAT(" ", c적요, False)
		If intNum > 0 Then F적요공백_뒤 = SUBS(c적요, intNum + 1, 10000000) Else F적요공백_뒤 = ""
	End Function
	''' <summary>
	''' Builds the text '매입:&lt;date&gt;    매출:&lt;date&gt;' from the newest earlier transactions of
	''' PCUST, as customer or as DAECHE. Years are scanned from the virtual clock's year back to
	''' svSTARTYEAR, reading at most 4 newest rows per year, and the scan stops once both dates are
	''' found; a date that is never found stays empty.
	''' </summary>
	Function RECENT_DATE(PCUST As Integer, PDATE As String, PJUNNO As Integer) As String
		Dim vSql As String, adpt As OleDbDataAdapter, dt As DataTable, MEJA As String = ""
		Dim RDATE As String = "", v_ As Int32, i As Int32, CONNCC As OleDbConnection, LDATE As Boolean = False
		Dim LYEAR As Integer, LSYEAR As Integer
		LYEAR = config.x가상시계.Year : LSYEAR = config.svSTARTYEAR
		' The connection is not opened here; OleDbDataAdapter.Fill opens a closed connection
		' itself and closes it after each fill.
		CONNCC = New OleDbConnection(config.ConnStr)
		Try
			For i = LYEAR To LSYEAR Step -1
				vSql = "SELECT TOP 4 ADATE,CUST,KIND,CUST,DAECHE,ITEMCODE FROM {ACC" & cYY(i) & "} WHERE " & _
				"CUST = " & PCUST & " OR DAECHE = " & PCUST & " ORDER BY ADATE DESC,ANUM DESC"
				adpt = New OleDbDataAdapter(vSql, CONNCC)
				dt = New DataTable
				adpt.Fill(dt)
				For v_ = 0 To dt.Rows.Count - 1
					With dt.Rows(v_)
						' A row counts only if it sorts before the reference voucher: ADATE
						' followed by ITEMCODE through drSTR(…, 4) is compared as text with PDATE
						' followed by PJUNNO in the same form, so same-day rows are ordered by
						' that number.
						If .Item("ADATE") <> "" And (.Item("ADATE") & drSTR(.Item("ITEMCODE"), 4) < PDATE & drSTR(PJUNNO, 4)) Then
							' Kinds 1, 3 and 22 fill the 매출 date and kinds 1, 5, 11, 8, 30 and 31
							' the 매입 date; kind 1 can fill both, and each date keeps its first,
							' newest, match.
							If RDATE = "" And ASCAN({1, 3, 22}, .Item("KIND")) > -1 Then RDATE = .Item("ADATE")
							If MEJA = "" And ASCAN({1, 5, 11, 8, 30, 31}, .Item("KIND")) > -1 Then MEJA = .Item("ADATE")
						End If
					End With
					If MEJA <> "" And RDATE <> "" Then Exit For
				Next
				If MEJA <> "" And RDATE <> "" Then Exit For
			Next
		Catch e As Exception
			' Any error during the scan returns just '에러' instead of the label.
			Return "에러"
		End Try
		RECENT_DATE = "매입:" & MEJA & "    매출:" & RDATE
	End Function
	''' <summary>
	''' Percentage gap between the voucher price and an item base price, formatted by TRA with '%'.
	''' With a positive itemcode the base price is reloaded from NujukPR1 (discount) or NujukPR2
	''' (surcharge), replacing the 품목단가 argument.
	''' </summary>
	Function F할인할증률(price전표 As Decimal, 품목단가 As Decimal, itemcode As Integer, is할인률 As Boolean, ParamConn As OleDbConnection) As String
		'============================================================================================================
		Dim is새연결 As Boolean = ParamConn Is Nothing
		' With no connection given, one is opened here and disposed in the Finally; a passed
		' connection is left open for the caller.
		If is새연결 Then ParamConn = New OleDbConnection(config.ConnStr) : ParamConn.Open()
		Try
		'------------------------------------------------------------------------------------------------------------
		If itemcode > 0 Then
			If is할인률 Then
				품목단가 = ItemReadFast(ParamConn, "NujukPR1", itemcode, False, False)
			Else
				품목단가 = ItemReadFast(ParamConn, "NujukPR2", itemcode, False, False)
			End If
		End If
		' A zero base price returns a formatted 0 instead of dividing by zero.
		If 품목단가 = 0 Then Return TRA(0, "%", "─", 0, 0)
		'------------------------------------------------------------------------------------------------------------
		If is할인률 Then Return TRA((1 - (price전표 / 품목단가)) * 100, "%", "─", 0, 0)
		Return TRA(((price전표 / 품목단가) - 1) * 100, "%", "─", 0, 0)
		Finally
			If is새연결 Then ParamConn.Dispose()
		End Try
		'------------------------------------------------------------------------------------------------------------
	End Function
	''' <summary>
	''' Reads cField for the IL91 row whose ANUM is autokey, from the table named with the first two
	''' characters of cDdate. Each loop pass overwrites tmpvalue, so only the last column of the
	''' result is returned: BIGO, BIGO2 and BIGO3 as text, any other column as a number. With no
	''' matching row the result is an empty string.
	''' </summary>
	Function IL91ReadFast(ParamConn As OleDbConnection, cDdate As String, cField As String, autokey As Integer) As Object
		Dim rs As OleDbDataReader, fld As String, ciii As Integer, tmpvalue As Object = ""
		Dim cm As OleDbCommand = ParamConn.CreateCommand
		cm.CommandText = "SELECT " & cField & " FROM {IL91_%%" & drLEFT(cDdate, 2) & "} WHERE ANUM = " & autokey
		rs = cm.ExecuteReader()
		If rs.Read() Then
			For ciii = 0 To rs.FieldCount - 1
				fld = rs.GetName(ciii)
				Select Case fld
					Case "BIGO", "BIGO2", "BIGO3"
						tmpvalue = NullToStr(rs(ciii))
					Case Else
						tmpvalue = NullToNum(rs(ciii))
				End Select
			Next
		End If
		rs.Close()
		Return tmpvalue
	End Function
	''' <summary>
	''' Maps a kind to its voucher kind: 3, 5, 9 and 11 become 3; 4, 6 and 12 become 4; 99 becomes
	''' 15; 28 becomes 22; 31 becomes 23. Every other value, 98 included, comes back unchanged.
	''' </summary>
	Function F계정2전표종류(pkind As Integer) As Integer
		F계정2전표종류 = pkind
		Select Case pkind
			Case 1, 2, 10, 13, 14, 17, 18, 19, 21, 24, 25, 26, 27
				F계정2전표종류 = pkind
			Case 3, 5, 9, 11
				F계정2전표종류 = 3
			Case 4, 6, 12
				F계정2전표종류 = 4
			Case 15, 99
				F계정2전표종류 = 15
			Case 16
				F계정2전표종류 = 16
			Case 20
				F계정2전표종류 = 20
			' 98 has no assignment and keeps the pkind value set before the Select.
			Case 98
			Case 22, 28
				F계정2전표종류 = 22
			Case 23, 31
				F계정2전표종류 = 23
			Case 7, 8, 29, 30, 32, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96, 97
				F계정2전표종류 = pkind
			Case Else : F계정2전표종류 = pkind
		End Select
	End Function
	''' <summary>
	''' Builds the six text lines for a mini-printer receipt, in this order: header, reissue marker
	''' or blank, previous-balance label, collected total, 대입/대체 total, and current-balance label.
	''' </summary>
	Function F미니프린터_인쇄정보(is재발행 As Boolean, oTio As TIOSHEET) As ArrayList
		'=====================================================================================
		Dim AL As New ArrayList, i As Integer, SUGUM As Decimal = 0, PKIND As Decimal = 0
		Dim mstr As String = ""
		' InWorkKind 2 and 4 get the same monthly-summary title; any other kind leaves the title
		' empty.
		If oTio.InWorkKind = 2 Then
			mstr = SPACE(5) & "월말합계서"
		ElseIf oTio.InWorkKind = 4 Then
			mstr = SPACE(5) & "월말합계서"
		End If
		' A blank staff label, or one showing only '사원:', counts as no staff name, so the header
		' is just the title.
		If oTio.lb사원.Text.Trim = "" Or oTio.lb사원.Text = "사원:" Then
			AL.Add(mstr)
		Else
			AL.Add(oTio.lb사원.Text & mstr)
		End If
		If is재발행 Then
			AL.Add("(재발행)")
		Else
			AL.Add("")
		End If
		'-------------------------------------------------------------
		For i = 0 To oTio.fpS.RowCount - 1
			' Each grid row is summed by its 품목타입: types 1, 2, 5, 6 and 지수 add 수금합계 to the
			' collected total, 대입 and 대체 add 수금합계 plus 부가세 to the second total, and other types
			' add nothing.
			Select Case oTio.fpS.Cells(i, oTio.f.pos("품목타입", True, True)).Value
				Case 1, 2
					SUGUM += oTio.fpS.Cells(i, oTio.f.pos("수금합계", True, True)).Value
				Case 5, 6, config.xKIND.지수
					SUGUM += oTio.fpS.Cells(i, oTio.f.pos("수금합계", True, True)).Value
				Case config.xKIND.대입
					PKIND += oTio.fpS.Cells(i, oTio.f.pos("수금합계", True, True)).Value + oTio.fpS.Cells(i, oTio.f.pos("부가세", True, True)).Value
				Case config.xKIND.대체
					PKIND += oTio.fpS.Cells(i, oTio.f.pos("수금합계", True, True)).Value + oTio.fpS.Cells(i, oTio.f.pos("부가세", True, True)).Value
			End Select
		Next i
		AL.Add(oTio.lb전잔액값.Text)
		AL.Add(TRG(SUGUM, config.xxPICGUM, "."))
		AL.Add(TRG(PKIND, config.xxPICGUM, "."))
		AL.Add(oTio.lb잔액값.Text)
		F미니프린터_인쇄정보 = AL
	End Function
	''' <summary>
	''' Returns True only when the date passes every check for a pass the user lacks; at the first
	''' failing check it shows a SIGN message and exits with the default False. The past checks
	''' compare with config.svSP_EDATE and with one to four days before the virtual clock, and the
	''' future checks with one to three days after it.
	''' </summary>
	Function F과거전표권한체크(dt날짜 As DateTime) As Boolean
		'=================================================================================
		If Not config.ChkPass("과거전표", 25, "") Then
			If config.svSP_EDATE.Length > 0 Then
				If dt날짜 <= CTOD(config.svSP_EDATE) Then SIGN("과거전표열람권한이 없습니다.", 2, "과거전표열람", True, False, True) : Exit Function
			End If
		End If
		'=================================================================================
		If Not config.ChkPass("어제전표", 28, "") Then
			' Example: with the virtual clock on the 10th, a voucher dated the 9th or earlier
			' fails here for a user without the 어제전표 pass.
			If dt날짜 <= config.x가상시계.AddDays(-1).Date Then SIGN("어제전표열람권한이 없습니다." & _
			vbCrLf & "(기준날짜 이전전표)", 2, "어제전표열람", True, False, True) : Exit Function
		End If
		'=================================================================================
		If Not config.ChkPass("그제전표", 29, "") Then
			If dt날짜 <= config.x가상시계.AddDays(-2).Date Then SIGN("그제전표열람권한이 없습니다.", 2, "그제전표열람", True, False, True) : Exit Function
		End If
		'=================================================================================
		If Not config.ChkPass("그그제전표", 30, "") Then
			If dt날짜 <= config.x가상시계.AddDays(-3).Date Then SIGN("그그제전표열람권한이 없습니다." & _
			vbCrLf & "(기준날짜 이전전표)", 2, "그그제전표열람", True, False, True) : Exit Function
		End If
		'=================================================================================
		If Not config.ChkPass("그그그전표", 31, "") Then
			If dt날짜 <= config.x가상시계.AddDays(-4).Date Then SIGN("그그그전표열람권한이 없습니다.", 2, "그그그전표열람", True, False, True) : Exit Function
		End If
		'=================================================================================
		If Not config.ChkPass("내일전표", 32, "") Then
			' Future limits are inclusive as well: with the clock on the 10th, a voucher on the
			' 11th or later fails for a user without the 내일전표 pass.
			If dt날짜 >= config.x가상시계.AddDays(1).Date Then SIGN("내일전표열람권한이 없습니다.", 2, "내일전표열람", True, False, True) : Exit Function
		End If
		If Not config.ChkPass("모레전표", 33, "") Then
			If dt날짜 >= config.x가상시계.AddDays(2).Date Then SIGN("모레전표열람권한이 없습니다.", 2, "모레전표열람", True, False, True) : Exit Function
		End If
		If Not config.ChkPass("글피전표", 34, "") Then
			If dt날짜 >= config.x가상시계.AddDays(3).Date Then SIGN("글피전표열람권한이 없습니다.", 2, "글피전표열람", True, False, True) : Exit Function
		End If
		'=================================================================================
		F과거전표권한체크 = True
	End Function
	''' <summary>
	''' Checks a balance against the customer's CustJan값한도, which counts in units of 10,000, and
	''' returns False only when the voucher is to be blocked. For kinds 20, 22, 23 and 26, and kind
	''' 19 when cfgFJUNINP10 is 2, the limit is read for mJi instead of mCust; a code of 0 leaves
	''' the limit at 0.
	''' </summary>
	Function F적색한도전표제한(InWorkKind As Integer, mCust As Integer, mJi As Integer, p잔액값 As Decimal) As Boolean
		Dim 잔값한도 As Decimal
		If ASCAN({20, 22, 23, 26}, InWorkKind) > -1 Or (config.cfgFJUNINP10 = 2 And InWorkKind = 19) Then
			'본점일경우는 적용X
			If mJi > 0 Then 잔값한도 = DBUtil.GuraeRead("CustJan값한도", mJi, False, False)
		Else
			If mCust > 0 Then 잔값한도 = DBUtil.GuraeRead("CustJan값한도", mCust, False, False)
		End If
		'-----------------------------------------------------------
		If config.svMISU_MAX = 1 Then
			' svMISU_MAX 1 only warns: the message is shown and the function still returns True.
			If ASCAN({1, 3, 16, 17, 18, 19, 20, 22, 26}, InWorkKind) > -1 Then
				If 잔값한도 <> 0 Then
					' Example: a limit of 50 means 500,000, so a balance of 600,000 triggers the
					' message.
					If 잔값한도 * 10000 < p잔액값 Then MsgBox(TRA(p잔액값, "#,###", "─", -1, -1) & "원입니다. 거래처의 잔액제한금액은 " & TRA(잔값한도, "#,###", "─", -1, -1), MsgBoxStyle.Critical, "한도초과전표")
				End If
			End If
		ElseIf Not config.ChkPass("잔액제한", 35, "") Then
			If ASCAN({1, 3, 16, 17, 18, 19, 20, 22, 26}, InWorkKind) > -1 Then
				' Blocking applies only to users without the 잔액제한 pass. With svMISU_MAX 2 a zero
				' limit means no limit; with 3 the check also runs on a zero limit, so any
				' positive balance blocks. And binds tighter than Or, giving (MAX = 2 And limit <>
				' 0) Or MAX = 3.
				If (config.svMISU_MAX = 2 And 잔값한도 <> 0 Or config.svMISU_MAX = 3) AndAlso 잔값한도 * 10000 < p잔액값 Then
					MsgBox(TRA(p잔액값, "#,###", "─", -1, -1) & "원입니다. 거래처의 잔액제한금액은 " & TRA(잔값한도, "#,###", "─", -1, -1), MsgBoxStyle.Critical, "한도초과전표")
					Exit Function
				End If
			End If
		End If
		'------------------------------------------------
		F적색한도전표제한 = True
	End Function
	''' <summary>
	''' Shows one of the customer's memo fields as a popup. Only InWorkKind 1, 3, 19 and 22 go on,
	''' and 19 and 22 only when a branch is selected; setting 거래처최근비고1/알림표시 picks Bigo (1), Bigo2
	''' (2) or Bigo3 (3), 0 turns it off, and any other value finds no field to show.
	''' </summary>
	Sub F거래처비고알림창(ParamConn As OleDbConnection, InWorkKind As Integer, n거래처 As Integer, is지점선택 As Boolean)
		'=========================================================================================================
		Dim vSql As String, cAlarm As String = "", dt As DataTable, adpt As OleDbDataAdapter, al As Int32
		Select Case InWorkKind
			Case 1, 3, 19, 22
			Case Else : Exit Sub
		End Select
		'-----------------------------------------------------------------------------------------
		al = cfg숫자("거래처최근비고1", "알림표시", "")
		If al = 0 Then Exit Sub
		If Not is지점선택 Then
			Select Case InWorkKind
				Case 19, 22, 23 : Exit Sub
			End Select
		End If
		'-----------------------------------------------------------------------------------------
		vSql = "SELECT * FROM {거래처} WHERE anum = " & n거래처
		adpt = New OleDbDataAdapter(vSql, ParamConn)
		dt = New DataTable
		adpt.Fill(dt)
		If dt.Rows.Count > 0 Then
			With dt.Rows(0)
				Select Case al
					Case 1 : cAlarm = NullToStr(.Item("Bigo"))
					Case 2 : cAlarm = NullToStr(.Item("Bigo2"))
					Case 3 : cAlarm = NullToStr(.Item("Bigo3"))
				End Select
			End With
		End If
		'--------------------------------------------------------------
		If cAlarm.Trim.Length > 0 Then MsgBox(cAlarm)
	End Sub
	''' <summary>
	''' Marks the daily closing table for mDate: if it has no row with actdate set, a row carrying
	''' mDate is inserted; otherwise, unless called from the web service, rows with a NULL actdate
	''' are stamped with mDate. Returns '완료', or '에러:' plus the message when a statement fails.
	''' </summary>
	Function F일결산표시(ParamConn As OleDbConnection, mDate As String, Optional is웹서비스 As Boolean = False) As String
		Dim cm As OleDbCommand = ParamConn.CreateCommand
		mDate = Replace(mDate, "'", "''")
		cm.CommandText = "SELECT COUNT(*) FROM {일결산표_" & mDate & "} WHERE actdate IS NOT NULL"
		Try
			If cm.ExecuteScalar = 0 Then
				cm.CommandText = "INSERT INTO {일결산표_" & mDate & "} (actdate) VALUES ('" & mDate & "')"
				cm.ExecuteNonQuery()
			Else
				If Not is웹서비스 Then
					cm.CommandText = "UPDATE {일결산표_" & mDate & "} SET ActDate = '" & mDate & "' WHERE actdate IS NULL"
					cm.ExecuteNonQuery()
				End If
			End If
		Catch ex As Exception
			F일결산표시 = "에러:" & ex.Message
			Exit Function
		End Try
		F일결산표시 = "완료"
	End Function
	''' <summary>
	''' Date gate on the Date part of d검사날짜 with the same past and future checks as F과거전표권한체크, plus
	''' two more. Without the 전표날짜제한 pass, a voucher on the virtual-clock day is refused when that
	''' day appears in the SPATE table of its year. A SIGN message is shown at the first failing
	''' check and the result is False.
	''' </summary>
	Function chk날짜권한(ParamConn As OleDbConnection, d검사날짜 As DateTime) As Boolean
		Dim vSql As String, adpt As OleDbDataAdapter, dt As DataTable, is통과 As Boolean, s1 As String, msgs2 As String
		is통과 = True
		If Not config.ChkPass("전표날짜제한", 77, "") Then
			If d검사날짜.Date = config.x가상시계.Date Then
				vSql = "SELECT IsNull(count(*),0) FROM {SPATE" & cYY(d검사날짜.Year) & "} WHERE AYMD = '" & DTOC(d검사날짜, False, 0) & "'"
				adpt = New OleDbDataAdapter(vSql, ParamConn)
				dt = New DataTable
				adpt.Fill(dt)
				' COUNT(*) with no grouping returns exactly one row, so Rows(0) exists; any count
				' above zero refuses the voucher.
				If dt.Rows(0).Item(0) > 0 Then
					SIGN("당일 전표를 발행할 수 없도록 되어있습니다." & vbCrLf & "발행을 원하시면 관리자에게 연락하십시오.", 2, "전표발행제한", True, False, True)
					is통과 = False
				Else
					is통과 = True
				End If
			End If
		End If
		' A refused day skips every later check and goes straight to the False result.
		If Not is통과 Then GoTo TAG과거전표제한

		If Not config.ChkPass("과거전표", 25, "") Then
			If config.svSP_EDATE.Length > 0 Then
				If d검사날짜.Date <= CTOD(config.svSP_EDATE) Then
					SIGN("과거전표열람권한이 없습니다.", 2, "과거전표열람", True, False, True)
					is통과 = False
					GoTo TAG과거전표제한
				End If
			End If
		End If

		If Not config.ChkPass("어제전표", 28, "") Then
			If d검사날짜.Date <= config.x가상시계.AddDays(-1).Date Then
				SIGN("어제전표열람권한이 없습니다." & vbCrLf & "(기준날짜 이전전표)", 2, "어제전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		If Not config.ChkPass("그제전표", 29, "") Then
			If d검사날짜.Date <= config.x가상시계.AddDays(-2).Date Then
				SIGN("그제전표열람권한이 없습니다.", 2, "그제전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		If Not config.ChkPass("그그제전표", 30, "") Then
			If d검사날짜.Date <= config.x가상시계.AddDays(-3).Date Then
				SIGN("그그제전표열람권한이 없습니다.", 2, "그그제전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		If Not config.ChkPass("그그그전표", 31, "") Then
			If d검사날짜.Date <= config.x가상시계.AddDays(-4).Date Then
				SIGN("그그그전표열람권한이 없습니다.", 2, "그그그전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		If Not config.ChkPass("내일전표", 32, "") Then
			If d검사날짜.Date >= config.x가상시계.AddDays(1).Date Then
				SIGN("내일전표열람권한이 없습니다.", 2, "내일전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		If Not config.ChkPass("모레전표", 33, "") Then
			If d검사날짜.Date >= config.x가상시계.AddDays(2).Date Then
				SIGN("모레전표열람권한이 없습니다.", 2, "모레전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		If Not config.ChkPass("글피전표", 34, "") Then
			If d검사날짜.Date >= config.x가상시계.AddDays(3).Date Then
				SIGN("글피전표열람권한이 없습니다.", 2, "글피전표열람", True, False, True)
				is통과 = False
				GoTo TAG과거전표제한
			End If
		End If
		' A voucher in a year before the server clock's year prompts about the server clock; the
		' answer never changes the True result.
		If d검사날짜.Year < config.x서버시계.Year Then
			s1 = cfgRead("날짜권한확인", "", "")
			' The prompt is skipped when the saved 날짜권한확인 value equals the server date, and
			' answering Yes saves that date, so after a Yes it does not appear again that server
			' day.
			If s1 <> DTOC(config.x서버시계, False, 0) Then
				msgs2 = "서버시계와 지첨시계의 년도가 다릅니다." & vbCrLf & _
				"서버시계를 적용하시겠습니까?"
				If MsgBox(msgs2, MsgBoxStyle.YesNo, "서버시계확인") = MsgBoxResult.Yes Then cfg("날짜권한확인", DTOC(config.x서버시계, False, 0))
			End If
		End If
		chk날짜권한 = True
		Exit Function
TAG과거전표제한:
		chk날짜권한 = False
	End Function
	''' <summary>
	''' Negates nNum for '입고'; any other pWork returns it unchanged.
	''' </summary>
	Function BUHO(pWork As String, nNum As Decimal) As Decimal
		If pWork = "입고" Then BUHO = nNum * -1 Else BUHO = nNum
	End Function
	''' <summary>
	''' L1 and L2 give the even and odd slot of pair mSel: mSel 3 maps to 6 and 7.
	''' </summary>
	Function L1(mSel As Integer) As Integer
		L1 = mSel * 2
	End Function
	Function L2(mSel As Integer) As Integer
		L2 = mSel * 2 + 1
	End Function
	''' <summary>
	''' Queues an SMS for customer n코드 with its name, mobile number, company phone and the balance
	''' figure from CUSTJAN_DATE at the virtual-clock date, read on its own connection. The balance
	''' is read before the mobile number is checked; with no mobile number a SIGN message is shown
	''' and nothing is queued.
	''' </summary>
	Sub SMS휴대폰문자보내기(n코드 As Integer)
		Dim mCode As String = "", ConnCC As OleDbConnection
		Dim 수신처 As String = "", 발신처전화번호 As String = "", 거래처 As String = "", 잔액 As String = ""
		mCode = n코드
		거래처 = GuraeRead("회사명", n코드, False, False) : 수신처 = GuraeRead("휴대폰", n코드, False, False)
		발신처전화번호 = GuraeRead("회사전화번호", n코드, False, False)
		ConnCC = New OleDbConnection(config.ConnStr)
		ConnCC.Open()
		잔액 = TRG(CUSTJAN_DATE(ConnCC, DTOC(config.x가상시계, False, 0), -1, n코드, 0, 0, False), config.xxPICGUM, ".").Trim
		ConnCC.Close()
		If 수신처 = "" Then SIGN("수신용전화번호가 설치되어 있지 않습니다." & vbCrLf & "고객테이블확인 요청", 2, "SMS전송", True, False, True) : Exit Sub
		menuGO.MainMenuExcuter(Initial.UTILMENU(1))
		' The queued row has eight fields in this order: receiver, customer name, balance, three
		' empty fields, the code as text and the sender phone; the UTILMENU(1) menu has already
		' run when it is added.
		config.xSMS메시지.Add({수신처, 거래처, 잔액, "", "", "", mCode, 발신처전화번호})
	End Sub
	''' <summary>
	''' Returns the two account names for a line as a two-element array, each trimmed at the end and
	''' empty when no name applies. ea and price act as account indexes and are ByRef: kinds 5, 6,
	''' 7, 8, 11 and 12 can write default indexes back, so callers see the indexes actually chosen.
	''' </summary>
	Function AccName(kind As Integer, cust As Integer, daeche As Integer, ByRef ea As Decimal, ByRef price As Decimal, gum As Decimal) As String()
		Dim acc1 As String, acc2 As String
		' Names are padded or cut to 16 characters by ASPACE; a side no case sets stays blank and
		' becomes an empty string after TrimEnd.
		acc1 = SPACE(16) : acc2 = SPACE(16)
		If ASCAN({5, 6, 7, 8, 9, 11, 12, 29, 30}, kind) > -1 Then
			If ASCAN({5, 6, 11, 12, 29, 30}, kind) > -1 Then
				' Kind 5 fixes the first index at 10 and kind 6 the second at 10, before the range
				' checks.
				If kind = 5 Then
					ea = 10
				ElseIf kind = 6 Then
					price = 10
				End If
				' An index is used only within 10 to config.x계정최대인덱스; kind 30 blanks the first
				' name and kind 29 the second even with a valid index. Example: kind 6 with ea 5
				' gets price 10, and since 5 is out of range the first name comes from index 126
				' and ea becomes 126.
				If ea >= 10 And ea <= config.x계정최대인덱스 Then
					If kind <> 30 Then
						acc1 = ASPACE(prtSUBS(GURSTR(CInt(ea)), 6, 1000), 16)
					Else
						acc1 = SPACE(16)
					End If
				ElseIf kind = 6 Or kind = 11 Or kind = 12 Then
					acc1 = ASPACE(prtSUBS(GURSTR(126), 6, 1000), 16) : ea = 126
				End If
				If price >= 10 And price <= config.x계정최대인덱스 Then
					If kind <> 29 Then
						acc2 = ASPACE(prtSUBS(GURSTR(CInt(price)), 6, 1000), 16)
					Else
						acc2 = SPACE(16)
					End If
				ElseIf kind = 5 Then
					acc2 = ASPACE(prtSUBS(GURSTR(16), 6, 1000), 16) : price = 16
				ElseIf kind = 11 Or kind = 12 Then
					acc2 = ASPACE(prtSUBS(GURSTR(16), 6, 1000), 16) : price = 16
				End If
			End If
		End If
		' Kinds 7 and 8 take the first name from BI계정변환(ea); kind 7 fixes the second index at 10,
		' and kind 8 keeps a valid price index or falls back to 132.
		If kind = 7 Or kind = 8 Then
			acc1 = ASPACE(prtSUBS(GURSTR(BI계정변환(ea, False)), 6, 1000), 16)
			If kind = 7 Then
				acc2 = ASPACE(prtSUBS(GURSTR(10), 6, 1000), 16) : price = 10
			Else
				If price >= 10 And price <= config.x계정최대인덱스 Then
					acc2 = ASPACE(prtSUBS(GURSTR(CInt(price)), 6, 1000), 16)
				Else
					acc2 = ASPACE(prtSUBS(GURSTR(132), 6, 1000), 16) : price = 132
				End If
			End If
		ElseIf kind = 9 Then
			' Kind 9 picks fixed index pairs by the sign of gum: 126 and 186 for zero or positive,
			' 330 and 16 for negative.
			If gum >= 0 Then
				acc1 = ASPACE(prtSUBS(GURSTR(126), 6, 1000), 16)
				acc2 = ASPACE(prtSUBS(GURSTR(186), 6, 1000), 16)
			Else
				acc1 = ASPACE(prtSUBS(GURSTR(330), 6, 1000), 16)
				acc2 = ASPACE(prtSUBS(GURSTR(16), 6, 1000), 16)
			End If
		End If
		Dim answer(1) As String
		answer(0) = acc1.TrimEnd : answer(1) = acc2.TrimEnd
		AccName = answer
	End Function
	''' <summary>
	''' Computes gum and vat in place from ea and price under the tax settings; price kinds here are
	''' 1, 2, 3, 4, 13, 14, 16, 20, 21, 22 and 23. The incoming vat can serve as a rate in the
	''' general path and is restored as passed when is단가슬래시 is True.
	''' </summary>
	Sub make금액부가세(kind As Integer, itemcode As Integer, ea As Decimal, ByRef price As Decimal, _
	ByRef gum As Decimal, ByRef vat As Decimal, guraeVAT As Integer, itemVAT As Integer, _
	Optional is수량입력 As Boolean = False, _
	Optional is단가입력 As Boolean = False, Optional is수량단가곱하기 As Boolean = True, _
	Optional mCust As Integer = 0, Optional is단가슬래시 As Boolean = False)
		'===============================================================================================
		'itemVAT - (0자동,1과세,2영세,3면세)
		'guraeVat - (0자동,1과세,2영세,3면세)
		'===============================================================================================
		Dim 단가변경 As Boolean, 총금액 As Decimal, 공급가액 As Decimal, 원단가 As Decimal : 원단가 = vat
		단가변경 = ASCAN({1, 2, 3, 4, 13, 14, 21, 22, 23, 16, 20}, kind) > -1
		' VAT-inclusive mode (cfgFJUN_GUM 4 with guraeVAT 0, or guraeVAT 2): unless is수량입력, the
		' total is ea * price, price is divided by 1.1 and written back when itemVAT is neither 1
		' nor 3, gum is rounded to the configured decimals, and vat takes the remainder.
		If ((config.cfgFJUN_GUM = 4 And guraeVAT = 0) Or guraeVAT = 2) And 단가변경 Then
			If Not is수량입력 Then
				총금액 = ea * price
				' Example with 0 decimals: ea 2 and price 11000 give total 22000, price 10000, gum
				' 20000 and vat 2000.
				If itemVAT <> 1 And itemVAT <> 3 Then price = price / 1.1
				gum = ROUND(ea * price, cfg숫자("금액처리", "소수점", "") * -1) : vat = 총금액 - gum
			End If
		ElseIf ((config.cfgFJUN_GUM = 5 And guraeVAT = 0) Or guraeVAT = 3) And 단가변경 Then
			총금액 = ea * price
			If itemVAT <> 1 And itemVAT <> 3 Then
				공급가액 = price / 1.1
			Else
				공급가액 = price
			End If
			' Mode 5 or guraeVAT 3 splits the total the same way but keeps the caller's price,
			' using a local supply price instead.
			gum = ROUND(ea * 공급가액, cfg숫자("금액처리", "소수점", "") * -1) : vat = 총금액 - gum
		Else
			' Modes 3 and 6 keep an amount that is already non-zero; only the VAT rounding and
			' overrides below run.
			If (config.cfgFJUN_GUM = 3 And gum <> 0) Or (config.cfgFJUN_GUM = 6 And gum <> 0) Then GoTo LABEL3
			' gum is recomputed from price * ea only when is수량단가곱하기 is True; otherwise the
			' caller's gum is just rounded.
			If is수량단가곱하기 Then gum = ROUND(price * ea, 2)
			Dim c기존금액 As Decimal : c기존금액 = gum
			' Amount rounding: svGUMSOSU 1 or more keeps 2 decimals, svFBANOL 0 or 1 rounds to the
			' configured decimals, 3 rounds up with 소수올림, and other values go through drINT.
			If config.svGUMSOSU >= 1 Then
				gum = ROUND(c기존금액, 2)
			ElseIf config.svFBANOL <= 1 Then
				gum = ROUND(c기존금액, cfg숫자("금액처리", "소수점", "") * -1)
			ElseIf config.svFBANOL = 3 Then
				gum = 소수올림(c기존금액)
			Else
				'만약 소수점이면 INT값 전환
				gum = CDec(drINT(c기존금액))
			End If
			' VAT source: gum * svFBUGA for price kinds when svFBANOL3 is at most 1; the
			' customer's 부가세율 for kind 19 when per-customer VAT is on; otherwise an incoming vat
			' strictly between -1 and 1 is used as a rate and any other incoming vat is kept as an
			' amount.
			If (config.svFBANOL3 <= 1 And 단가변경 <> False) Then
				vat = gum * config.svFBUGA
			ElseIf config.svFBANOL3 <= 1 AndAlso kind = 19 AndAlso cfg숫자("거래처별부가세설정", "적용", "") = 1 Then
				vat = gum * DBUtil.GuraeRead("부가세율", mCust, False, False)
			ElseIf vat < 1 And vat > -1 Then
				vat = gum * vat
			End If
		End If
LABEL3:
		' Final VAT is zero for guraeVAT 1 or itemVAT 1 or 3; otherwise it is rounded like the
		' amount, with 0 decimals in the svFBANOL 0 or 1 case.
		If guraeVAT = 1 Or itemVAT = 1 OrElse itemVAT = 3 Then
			vat = 0
		ElseIf config.svGUMSOSU >= 1 Then
			vat = ROUND(vat, 2)
		ElseIf config.svFBANOL <= 1 Then
			vat = ROUND(vat, 0)
		ElseIf config.svFBANOL = 3 Then
			vat = 소수올림(vat)
		Else
			'만약 소수점이면 INT값 전환
			vat = drINT(vat)
		End If
		'-------------------------------------------------
		If itemVAT = 2 Then
			' itemVAT 2 items whose code is in this config array get zero VAT after rounding.
			If Array.IndexOf(config.x코사마트예비부가세0처리품목CODE, itemcode) > -1 Then vat = 0
		End If
		' The vat saved on entry replaces everything computed above when is단가슬래시 is set.
		If is단가슬래시 Then vat = 원단가
	End Sub
	''' <summary>
	''' Fills in price, and possibly ea, for a line when price is 0, cfgFPR_CV is 1 or is강제변환 is
	''' set, for positive item codes not in config.x특수목적품목코드. The source depends on kind: an item
	''' price column chosen by a setting, 0, or PRICE_RET, which can show the price dialog.
	''' Afterwards ea goes back to its value on entry unless cfgFWORK is 38 or the 단가선택 settings
	''' keep the dialog's quantity.
	''' </summary>
	Sub PriceConv(conn As OleDbConnection, mSel As Integer, mDate As String, kind As Integer, itemcode As Integer, _
	cust As Integer, ByRef ea As Decimal, ByRef price As Decimal, vat As Decimal, daeche As Integer, mSa As Integer, _
	ByRef RET_BIGO As String, is강제변환 As Boolean, is메뉴창띄우기 As Boolean, is포스 As Boolean, _
	dt복수품목용_일반_사원최종거래단가 As DataTable)
		Dim PRICE_CHK As String, mtmp() As Decimal, 원수량 As Decimal, cc As Integer, mstr As Decimal, ccust As Integer
		Dim 단가처리 As Decimal = 0 : 원수량 = ea
		If (price = 0 Or config.cfgFPR_CV = 1 Or is강제변환) And itemcode > 0 And Array.IndexOf(config.x특수목적품목코드, itemcode) = -1 Then
			' Sale-side kinds with a negative quantity use cfgFJUNINP4: 1 Purprie, 2 Saleprie, 3
			' Nujukpr3, 4 LnujukPR, 5 zero, other values the dialog. The same kinds with zero or
			' positive quantity reach the dialog branch further down.
			If ASCAN({1, 3, 14, 19, 21, 22}, kind) > -1 And ea < 0 Then
				Select Case config.cfgFJUNINP4
					Case 1 : price = ItemRead("Purprie", itemcode, False, False)
					Case 2 : price = ItemRead("Saleprie", itemcode, False, False)
					Case 3 : price = ItemRead("Nujukpr3", itemcode, False, False)
					Case 4 : price = ItemRead("LnujukPR", itemcode, False, False)
					Case 5 : price = 0
					Case Else : mtmp = PRICE_RET(mDate, kind, itemcode, price, cust, daeche, mSa, RET_BIGO, is메뉴창띄우기, is포스, dt복수품목용_일반_사원최종거래단가) : ea = mtmp(0) : price = mtmp(1)
				End Select
			ElseIf ASCAN({10, 27}, kind) > -1 Then
				' Kinds 10 and 27: 입고단가처리/마지막주문시 1 uses the dialog, 2 clears the price, and any
				' other value uses Purprie.
				mstr = cfg숫자("입고단가처리", "마지막주문시", "")
				If mstr = 1 Then
					mtmp = PRICE_RET(mDate, kind, itemcode, price, cust, daeche, mSa, RET_BIGO, is메뉴창띄우기, is포스, dt복수품목용_일반_사원최종거래단가) : ea = mtmp(0) : price = mtmp(1)
				ElseIf mstr = 2 Then
					price = 0
				Else
					price = ItemRead("Purprie", itemcode, False, False)
				End If
			ElseIf ASCAN({17, 18, 26}, kind) > -1 Then
				Select Case config.cfgPRIC_MT_JI
					Case 1 : price = ItemRead("Purprie", itemcode, False, False)
					Case 2 : price = ItemRead("Saleprie", itemcode, False, False)
					Case 3 : price = ItemRead("Nujukpr3", itemcode, False, False)
					Case 4 : price = ItemRead("LnujukPR", itemcode, False, False)
					Case 5 : price = 0
					Case Else  '0
						mtmp = PRICE_RET(mDate, kind, itemcode, price, cust, daeche, mSa, RET_BIGO, is메뉴창띄우기, is포스, dt복수품목용_일반_사원최종거래단가)
						ea = mtmp(0) : price = mtmp(1)
				End Select
			ElseIf ASCAN({1, 3, 14, 21, 19, 22, 32}, kind) > -1 Then
				mtmp = PRICE_RET(mDate, kind, itemcode, price, cust, daeche, mSa, RET_BIGO, is메뉴창띄우기, is포스, dt복수품목용_일반_사원최종거래단가)
				ea = mtmp(0) : price = mtmp(1)
			ElseIf ASCAN({2, 4, 13, 15, 16, 20, 23}, kind) > -1 Then
				' For kind 23 the VAT class is read for daeche, for the other kinds in this branch
				' for cust; -1 stands when there is no code to read.
				cc = -1 : ccust = IntIF(kind = 22 Or kind = 23, daeche, cust)
				If ccust > 0 Then cc = GuraeRead("거래처면세구분", ccust, False, False)
				' Class 8, or the combined VAT and item-type setting at 7 or 8, uses the dialog;
				' otherwise cfgFJUNINP2 decides: 2 clears the price, 3 uses the dialog, anything
				' else uses PurPrie.
				If (cc = 8 Or cfg숫자("거래처별부가세&품목타입", "적용", "") = 7 Or cfg숫자("거래처별부가세&품목타입", "적용", "") = 8) Then
					mtmp = PRICE_RET(mDate, kind, itemcode, price, cust, daeche, mSa, RET_BIGO, is메뉴창띄우기, is포스, dt복수품목용_일반_사원최종거래단가)
					ea = mtmp(0) : price = mtmp(1)
				Else
					Select Case config.cfgFJUNINP2
						Case 2 : price = 0
						Case 3 : mtmp = PRICE_RET(mDate, kind, itemcode, price, cust, daeche, mSa, RET_BIGO, is메뉴창띄우기, is포스, dt복수품목용_일반_사원최종거래단가) : ea = mtmp(0) : price = mtmp(1)
						Case Else : price = ItemRead("PurPrie", itemcode, False, False)
					End Select
				End If
			ElseIf ASCAN({24, 25}, kind) > -1 Then
				' Kinds 24 and 25 get a price only when cfgFWORK is 38; otherwise price stays as
				' passed.
				If config.cfgFWORK = 38 Then price = ItemRead("Nujukprc", itemcode, False, False)
			End If
		End If
		' The dialog's quantity is kept only when cfgFWORK is 38, when 단가선택/처리 is 1, or for a
		' menu-window call with 단가선택/처리 8 and 디폴트단가설정/기준단가 1; otherwise ea is reset to its value
		' on entry.
		If config.cfgFWORK <> 38 Then
			If (is메뉴창띄우기 AndAlso cfg숫자("단가선택", "처리", "") = 8 AndAlso cfg숫자("디폴트단가설정", "기준단가", "") = 1) Or cfg숫자("단가선택", "처리", "") = 1 Then
			Else
				ea = 원수량
			End If
		End If
	End Sub
	''' <summary>
	''' Desktop price lookup through frm최근거래가격표: the form is loaded with the line's context,
	''' computes its candidate rows and is shown modally only when needed. Returns {quantity,
	''' price}, the price rounded by F전표단가1원단위; RET_BIGO changes only when the dialog was shown or
	''' cfgFJUNINP12 is 7.
	''' </summary>
	Function PRICE_RET(mDate As String, kind As Integer, itemcode As Integer, pPrice As Decimal, _
	mCust As Integer, daeche As Integer, mSa As Integer, ByRef RET_BIGO As String, is메뉴창띄우기 As Boolean, _
	is포스 As Boolean, dt복수품목용_일반_사원최종거래단가 As DataTable) As Decimal()
		Dim ret_ea As Decimal = 0, ret_price As Decimal = 0
		Dim sCount As Integer, CC As Boolean, frm As frm최근거래가격표
		frm = New frm최근거래가격표
		frm.mDate = mDate : frm.mSa = mSa : frm.KIND = kind : frm.ITEMCODE = itemcode : frm.CUST = mCust
		frm.DAECHE = daeche : frm.is메뉴창띄우기 = is메뉴창띄우기 : frm.is포스 = is포스 : frm.ret_price = pPrice : frm.ret_bigo = RET_BIGO
		frm.dt복수품목용_일반_사원최종거래단가 = dt복수품목용_일반_사원최종거래단가
		frm.FP정의() : frm.F처리옵션() : frm.Compute() : sCount = frm.SUBYES
		' The dialog is never shown in the 기간합계(품목별) work mode; otherwise it appears when
		' cfgFJUNLASTIB is 2 or more, when there is more than one candidate row, or for one row
		' when 단가선택창사용/처리 is 13.
		If config.MAINWORK = "기간합계(품목별)" Then
			CC = False
		ElseIf config.cfgFJUNLASTIB >= 2 OrElse frm.FpS.RowCount > 1 OrElse (frm.FpS.RowCount = 1 AndAlso cfg숫자("단가선택창사용", "처리", "") = 13) Then
			CC = True
		Else
			CC = False
		End If
		' cfgFJUNLASTIB 4 with SUBYES 1 suppresses the dialog again for kinds 15, 16 and 20.
		If config.cfgFJUNLASTIB = 4 AndAlso sCount = 1 And (kind = 15 Or kind = 16 Or kind = 20) Then CC = False
		If CC Then frm.ShowDialog() : RET_BIGO = frm.ret_bigo
		' Without the dialog, the values the form computed are used directly.
		ret_ea = frm.ret_ea : ret_price = frm.ret_price
		If config.cfgFJUNINP12 = 7 Then RET_BIGO = frm.ret_bigo '적요에 대비표 
		frm.Dispose() : ret_price = F전표단가1원단위(ret_price)
		PRICE_RET = {ret_ea, ret_price}
	End Function
	''' <summary>
	''' Prices a list of item codes for a web order. Returns False only for an empty list; otherwise
	''' resizes aReturnPrice to the code count, fills it, closes oDr.Conn and returns True. A
	''' positive customer Hali is written into oDr.cfgFCODE_HALI, so later calls with the same oDr
	''' see it.
	''' </summary>
	Function OrderPrice8(oDr As Dr_Web, cOrderDate As String, pKind As Integer, nGuraeCode As Integer, _
	aItemCode() As Integer, ByRef aReturnPrice() As Decimal, ByRef cErrMsg As String, is온라인주문 As Boolean) As Boolean
		Dim i As Integer, ii As Integer, nPrice As Decimal, cBigo As String, t_daeche As Integer, t_mSa As Integer
		Dim nGurae_HaliJong As Integer, t_hali As Integer, AA() As Decimal, t_pPrice As Decimal
		'======================================================================================================
		cErrMsg = ""
		If aItemCode.Length = 0 Then cErrMsg = "품목코드가 없습니다" : Return False
		ReDim aReturnPrice(aItemCode.Length - 1)
		'======================================================================================================
		cBigo = ""
		'======================================================================================================
		t_hali = DBUtil.GuraeReadFast(oDr.Conn, "Hali", nGuraeCode, False, False)
		nGurae_HaliJong = DBUtil.GuraeReadFast(oDr.Conn, "Haljong", nGuraeCode, False, False)
		'======================================================================================================
		If t_hali > 0 Then
			oDr.cfgFCODE_HALI = t_hali
		Else
			' A customer with no positive Hali ordering online gets NUJUKPR8 for every item, and
			' the other rules are skipped.
			If is온라인주문 Then
				For i = 0 To aReturnPrice.Length - 1
					nPrice = ItemReadFast(oDr.Conn, "NUJUKPR8", aItemCode(i), False, False)
					aReturnPrice(i) = nPrice
				Next
				oDr.Conn.Close()
				Return True
			End If
		End If
		'------------------------------------------------------------------------------------------------------
		If oDr.cfgFCODE_HALI = 8 Then
			' Hali mode 8 prices the whole list at once from history, with the customer's Haljong
			' as the grade.
			PRICE_RET8(oDr, cOrderDate, pKind, aItemCode, aReturnPrice, nGuraeCode, nGurae_HaliJong)
			oDr.Conn.Close() : Return True
		End If
		'------------------------------------------------------------------------------------------------------
		For i = 0 To aReturnPrice.Length - 1
			' Purchase-side kinds use the web price lookup for Hali 7 or 8 and otherwise follow
			' cfgFJUNINP2; other kinds always use the web price lookup.
			If ASCAN({2, 4, 13, 15, 16, 20, 23}, pKind) > -1 Then
				If t_hali = 8 Or oDr.cfgFCODE_HALI = 7 Or oDr.cfgFCODE_HALI = 8 Then
					AA = PRICE_RET(oDr, cOrderDate, pKind, aItemCode(i), nPrice, nGuraeCode, t_mSa, t_daeche, cBigo, False)
					t_pPrice = AA(0) : nPrice = AA(1) : aReturnPrice(i) = nPrice
				Else
					Select Case oDr.cfgFJUNINP2
						' cfgFJUNINP2 2 leaves this item's entry at 0, the value ReDim gave it.
						Case 2 : nPrice = 0
						Case 3 : AA = PRICE_RET(oDr, cOrderDate, pKind, aItemCode(i), nPrice, nGuraeCode, t_mSa, t_daeche, cBigo, False) : t_pPrice = AA(0) : nPrice = AA(1) : aReturnPrice(i) = nPrice
						Case Else : nPrice = ItemReadFast(oDr.Conn, "PurPrie", aItemCode(i), False, False) : aReturnPrice(i) = nPrice
					End Select
				End If
			Else
				AA = PRICE_RET(oDr, cOrderDate, pKind, aItemCode(i), nPrice, nGuraeCode, t_mSa, t_daeche, cBigo, False) : t_pPrice = AA(0) : nPrice = AA(1) : aReturnPrice(i) = nPrice
			End If
		Next
		oDr.Conn.Close() : Return True
	End Function
	''' <summary>
	''' Web price lookup: runs frmPriceRet_Web.Compute without showing it, starting from price 0 and
	''' an empty memo, and returns {quantity, price}, the price rounded by the oDr rules. A Compute
	''' error is sent to DB에러리포트 and the form's values are still returned.
	''' </summary>
	Function PRICE_RET(oDr As Dr_Web, mDate As String, kind As Integer, itemcode As Integer, pPrice As Decimal, mCust As Integer, daeche As Integer, mSa As Integer, ByRef RET_BIGO As String, is메뉴창띄우기 As Boolean) As Decimal()
		Dim ret_ea As Decimal = 0, ret_price As Decimal = 0, frm As frmPriceRet_Web
		frm = New frmPriceRet_Web
		frm.oDr = oDr : frm.mDate = mDate : frm.mSa = mSa : frm.kind = kind : frm.itemcode = itemcode
		frm.cust = mCust : frm.daeche = daeche : frm.is메뉴창띄우기 = is메뉴창띄우기
		frm.ret_price = 0 : frm.ret_bigo = ""
		Try
			frm.Compute()
		Catch ex As Exception
			WS_Util1.DB에러리포트(oDr, "단가계산에러:" & ex.Message)
		End Try
		ret_ea = frm.ret_ea : ret_price = frm.ret_price : ret_price = F전표단가1원단위(oDr, ret_price)
		Return {ret_ea, ret_price}
	End Function
	''' <summary>
	''' Fills aReturnPrice with the highest NUJUK price per item for customer mCust dated up to
	''' mDate, over the year span StartYear to the year of mDate passed to UNION_ALL_전표. Items with
	''' no history price, or a 0, take the item column for grade n거래처별_단가등급 (NUJUKPR1 to NUJUKPR11,
	''' PURPRIE for any other grade), rounded by F전표단가1원단위. aReturnPrice must be at least as long as
	''' aItemCode.
	''' </summary>
	Sub PRICE_RET8(oDr As Dr_Web, mDate As String, kind As Integer, aItemCode() As Integer, ByRef aReturnPrice() As Decimal, _
	mCust As Integer, n거래처별_단가등급 As Integer)
		'===============================================================================================================
		Dim CONN As OleDb.OleDbConnection, vSql As String, UNION_SQL As String
		Dim ADPT As OleDb.OleDbDataAdapter, DT As DataTable
		Dim i As Integer, ii As Integer, nDataPrice As Decimal, nItemCode As Integer = 0, nHaliJong As Integer
		Dim nHaliCode As Integer, nHaliPrice As Decimal, nHaliIndex As Integer, nPrice As Decimal, nGurae_HaliJong As Integer
		Dim dr As DataRow, B As Boolean, nYear As Integer
		Dim nNujukPreice As Decimal, nItemPrice As Decimal, StartYear As Integer
		'============================================================================================================
		If aItemCode.Length = 0 Then Exit Sub
		'===============================================================================================================
		nNujukPreice = 0 : nItemPrice = 0 : B = False
		Dim msg1 As String, msg2 As String, msg3 As String
		Dim reverseDate As DateTime = CTOD(mDate)
		mDate = Replace(mDate, "'", "''")
		'-------------------------------------------------
		nYear = reverseDate.Year
		' Example: cfgPRICE_YEAR 3 and a 2024 date search 2022 to 2024; a start below svSTARTYEAR,
		' including the 0 left when cfgPRICE_YEAR is not positive, is raised to svSTARTYEAR.
		If oDr.cfgPRICE_YEAR > 0 Then StartYear = nYear - oDr.cfgPRICE_YEAR + 1
		If StartYear < oDr.svSTARTYEAR Then StartYear = oDr.svSTARTYEAR
		'-------------------------------------------------
		msg1 = ""
		For i = 0 To aItemCode.Length - 1
			' Every entry is zeroed first, so a failed query returns all prices as 0.
			aReturnPrice(i) = 0
			msg1 &= CStr(aItemCode(i)) & ","
		Next : If msg1 <> "" Then msg1 = "CODE IN (-1," & SUBS(msg1, 1, msg1.Length - 1) & ")"
		msg3 = "(Cust = " & mCust & " OR Daeche = " & mCust & ")"
		Select Case kind
			' Sale and purchase kinds match only rows where mCust is the customer and no
			' counterpart is set; other kinds match mCust as customer or counterpart.
			Case 1, 3, 14, 19, 21, 22 : msg3 = "Cust = " & mCust & " AND (Daeche= 0 OR Daeche IS NULL) AND (Cust = " & mCust & ")"
			Case 2, 4, 13, 23 : msg3 = "Cust = " & mCust & " AND (Daeche= 0 OR Daeche IS NULL) AND (Cust = " & mCust & ")"
		End Select
		vSql = "SELECT ItemCode AS CODE0,Price AS PRICE0 FROM {NUJUK} WHERE " & msg1 & " AND " & msg3 & " AND JDATE <= '" & mDate & "'"
		'-------------------------------------------------------------------------------
		vSql = "(" & UNION_ALL_전표(nYear, StartYear, vSql, -1) & ")"
		vSql = "SELECT DISTINCT TOP 100 PERCENT CODE0,PRICE0 FROM " & vSql & " AS A"
		' Distinct code and price pairs are grouped per code, keeping the highest historical
		' price.
		vSql = "SELECT CODE0, MAX(PRICE0) AS PRICE0 FROM (" & vSql & ") AS A" & " GROUP BY CODE0"
		'--------------------------------------------------------------------------------
		CONN = oDr.Conn : ADPT = New OleDb.OleDbDataAdapter(vSql, CONN) : DT = New DataTable
		Try
			ADPT.Fill(DT)
		Catch ex As Exception
			WS_Util1.DB에러리포트(oDr, "단가계산에러:" & ex.Message)
			Exit Sub
		End Try
		'-----------------------------------------------------------------------------------------------
		If DT.Rows.Count = 0 Then
		Else
			For i = 0 To DT.Rows.Count - 1
				' Array.IndexOf finds only the first position of a code, so a code listed twice
				' gets the history price there and its later copy falls to the grade price;
				' history prices are kept without the rounding applied to grade prices.
				dr = DT.Rows(i) : nItemCode = dr("CODE0") : ii = Array.IndexOf(aItemCode, nItemCode)
				If ii > -1 Then aReturnPrice(ii) = dr("PRICE0")
			Next
		End If
		For i = 0 To aItemCode.Length - 1
			If aReturnPrice(i) = 0 Then
				nItemCode = aItemCode(i)
				Select Case n거래처별_단가등급
					Case 1 : nDataPrice = ItemReadFast(CONN, "NUJUKPR1", nItemCode, False, False)
					Case 2 : nDataPrice = ItemReadFast(CONN, "NUJUKPR2", nItemCode, False, False)
					Case 3 : nDataPrice = ItemReadFast(CONN, "NUJUKPR3", nItemCode, False, False)
					Case 4 : nDataPrice = ItemReadFast(CONN, "NUJUKPR4", nItemCode, False, False)
					Case 5 : nDataPrice = ItemReadFast(CONN, "NUJUKPR5", nItemCode, False, False)
					Case 6 : nDataPrice = ItemReadFast(CONN, "NUJUKPR6", nItemCode, False, False)
					Case 7 : nDataPrice = ItemReadFast(CONN, "NUJUKPR7", nItemCode, False, False)
					Case 8 : nDataPrice = ItemReadFast(CONN, "NUJUKPR8", nItemCode, False, False)
					Case 9 : nDataPrice = ItemReadFast(CONN, "NUJUKPR9", nItemCode, False, False)
					Case 10 : nDataPrice = ItemReadFast(CONN, "NUJUKPR10", nItemCode, False, False)
					Case 11 : nDataPrice = ItemReadFast(CONN, "NUJUKPR11", nItemCode, False, False)
					Case Else : nDataPrice = ItemReadFast(CONN, "PURPRIE", nItemCode, False, False)
				End Select
				aReturnPrice(i) = F전표단가1원단위(oDr, nDataPrice)
			End If
		Next
	End Sub
	''' <summary>
	''' Rounds a unit price by oDr.svFBANOL2: 0 or 1 keep it, 2 cuts to tens with Int, 3 rounds to
	''' tens, 4 cuts to a whole number, 5 rounds to a whole number, 6 rounds up to the next whole
	''' number, and other values keep it. Example for 1234.5: mode 2 gives 1230, mode 4 gives 1234,
	''' mode 6 gives 1235.
	''' </summary>
	Function F전표단가1원단위(oDr As Dr_Web, nPrice As Decimal) As Decimal
		'===================================================================================================
		Select Case oDr.svFBANOL2
			Case 6
				GoTo LABEL0
			Case 0, 1
			Case 2
				nPrice = Int(nPrice / 10) * 10
			Case 3
				nPrice = ROUND(nPrice / 10, 0) * 10
			Case 4
				nPrice = Int(nPrice)
			Case 5
				nPrice = ROUND(nPrice, 0)
		End Select
		Return nPrice
LABEL0:
		' Int floors, so mode 6 is a ceiling for negatives as well: -3.5 becomes -3.
		If nPrice > Int(nPrice) Then nPrice = Int(nPrice) + 1 Else nPrice = Int(nPrice)
		Return nPrice
		'====================================================================================================================
	End Function
	''' <summary>
	''' Same rounding as the Dr_Web overload, reading svFBANOL2 from config.
	''' </summary>
	Function F전표단가1원단위(nPrice As Decimal) As Decimal
		'===================================================================================================
		Select Case config.svFBANOL2
			Case 6
				GoTo LABEL0
			Case 0, 1
			Case 2
				nPrice = Int(nPrice / 10) * 10
			Case 3
				nPrice = ROUND(nPrice / 10, 0) * 10
			Case 4
				nPrice = Int(nPrice)
			Case 5
				nPrice = ROUND(nPrice, 0)
		End Select
		Return nPrice
LABEL0:
		If nPrice > Int(nPrice) Then nPrice = Int(nPrice) + 1 Else nPrice = Int(nPrice)
		Return nPrice
		'====================================================================================================================
	End Function
	''' <summary>
	''' Resolves a config.GURARR index from typed text by cfgFACCODE: 1 accepts a number from 1 to
	''' x계정최대인덱스, 2 matches an entry's first four characters, 0 and 3 search for the text inside
	''' each entry. Empty text or text with 'B' opens the full GURMENU picker in modes 0, 2 and 3,
	''' several hits open frmGURSEL2 with just those, no hit opens the full picker, and an unknown
	''' mode returns 0.
	''' </summary>
	Function GURSEL(SEL As Integer, MSEEK As String) As Integer
		Dim i As Integer, conn As OleDbConnection = Nothing, SEARCH As Integer, x As Integer
		Dim MIX() As String = {}, MIXINDEX() As Integer = {}, frm As frmGURSEL2, AREF() As Integer
		' GEJONG_READ runs on a fresh connection at every call, and the connection is closed right
		' after.
		conn = New OleDbConnection(config.ConnStr) : conn.Open() : GEJONG_READ(conn) : conn.Close()
		Select Case config.cfgFACCODE
			Case 0, 3
				If Not EMPTY(MSEEK) And drAT("B", MSEEK, False) = 0 Then
					MSEEK = STRT(MSEEK, "B", "")
				Else
					GURSEL = GURMENU(SEL) : Exit Function
				End If
			Case 1
				SEARCH = drVAL(MSEEK, True)
				If SEARCH >= 1 And SEARCH <= config.x계정최대인덱스 Then
					GURSEL = SEARCH : Exit Function
				Else
					GURSEL = GURMENU(SEL) : Exit Function
				End If
			Case 2
				If Not EMPTY(MSEEK) And drAT("B", MSEEK, False) = 0 Then
					For i = 10 To config.GURARR.GetUpperBound(0)
						x = config.GURARR인덱스정렬(i)
						If drLEFT(config.GURARR(x), 4) = MSEEK Then GURSEL = x : Exit Function
					Next
				End If
				GURSEL = GURMENU(SEL) : Exit Function
			Case Else
				Exit Function
		End Select
		' Entries are visited from index 10 in the order GURARR인덱스정렬 gives, and hits are collected
		' in that order.
		For i = 10 To config.GURARR.GetUpperBound(0)
			x = config.GURARR인덱스정렬(i)
			If drAT(MSEEK, STRT(config.GURARR(x), "", ""), False) > 0 Then AADD(MIXINDEX, x) : arrStrADD(MIX, config.GURARR(x))
		Next
		' A single hit returns its index without any dialog.
		If MIX.Length = 1 Then
			GURSEL = MIXINDEX(0)
		ElseIf MIX.Length > 1 Then
			frm = New frmGURSEL2 : frm.MARR = MIX.Clone : frm.MARRNO = MIXINDEX.Clone : frm.ShowDialog() : SEL = frm.nReturn : frm.Dispose()
			GURSEL = SEL
		Else
			GURSEL = GURMENU(SEL)
		End If
	End Function
	''' <summary>
	''' Lists every GURARR entry from index 10 in sorted order and returns the picker's nReturn
	''' unchanged.
	''' </summary>
	Function GURMENU(SEL As Integer) As Integer
		Dim i As Integer, x As Integer, MIX() As String = {}, MIXINDEX() As Integer = {}, frm As frmGURSEL2
		For i = 10 To config.GURARR.GetUpperBound(0)
			x = config.GURARR인덱스정렬(i)
			AADD(MIXINDEX, x) : arrStrADD(MIX, config.GURARR(x))
		Next : frm = New frmGURSEL2 : frm.MARR = MIX.Clone : frm.MARRNO = MIXINDEX.Clone : frm.ShowDialog() : GURMENU = frm.nReturn : frm.Dispose()
	End Function
	''' <summary>
	''' Like GURMENU but starts at index 1 and opens the picker on SEL, with 0 treated as 1; a
	''' picker result of 0 or less keeps SEL.
	''' </summary>
	Function GURMENU_DB등록(SEL As Integer) As Integer
		Dim i As Integer, x As Integer, MIX() As String = {}, MIXINDEX() As Integer = {}, frm As frmGURSEL2
		For i = 1 To config.GURARR.GetUpperBound(0)
			x = config.GURARR인덱스정렬(i)
			AADD(MIXINDEX, x) : arrStrADD(MIX, config.GURARR(x))
		Next
		If SEL = 0 Then SEL = 1
		frm = New frmGURSEL2(SEL, False)
		frm.MARR = MIX.Clone : frm.MARRNO = MIXINDEX.Clone
		frm.ShowDialog() : If frm.nReturn > 0 Then SEL = frm.nReturn
		frm.Dispose() : GURMENU_DB등록 = SEL
	End Function
	''' <summary>
	''' True for 231 to 330 and 611 to 700, the two ranges BI계정변환 maps onto.
	''' </summary>
	Function is경비계정(SEL As Integer) As Boolean
		If (SEL >= 231 And SEL <= 330) Or (SEL >= 611 And SEL <= 700) Then is경비계정 = True
	End Function
	Function is매출계정(kind As Integer) As Boolean
		is매출계정 = ASCAN({1, 3, 19, 22}, kind) > -1
	End Function
	''' <summary>
	''' Same kinds as is매출계정 plus 98 and 99.
	''' </summary>
	Function is출고계정(kind As Integer) As Boolean
		is출고계정 = ASCAN({1, 3, 19, 22, 98, 99}, kind) > -1
	End Function
	Function is매입계정(kind As Integer) As Boolean
		is매입계정 = ASCAN({2, 4, 23}, kind) > -1
	End Function
	''' <summary>
	''' The is매입계정 kinds plus 10, 15, 16, 20 and 27.
	''' </summary>
	Function is입고계정(kind As Integer) As Boolean
		is입고계정 = ASCAN({2, 4, 10, 15, 16, 20, 23, 27}, kind) > -1
	End Function
	''' <summary>
	''' Maps between a compact index and a GURARR index: 1 to 100 onto 231 to 330 and 101 to 190
	''' onto 611 to 700, and back when is역변환 is set. Examples: 1 gives 231 and 101 gives 611; in
	''' reverse 330 gives 100 and 700 gives 190. Forward values of 100 or less are all shifted by
	''' 230; other values outside the ranges return 0.
	''' </summary>
	Function BI계정변환(SEL As Integer, Optional is역변환 As Boolean = False) As Integer
		If is역변환 Then
			If SEL >= 231 And SEL <= 330 Then
				BI계정변환 = SEL - 231 + 1
			ElseIf SEL >= 611 And SEL <= 700 Then
				BI계정변환 = SEL - 611 + 1 + 100
			End If
		Else
			If SEL <= 100 Then
				BI계정변환 = SEL + 231 - 1
			ElseIf SEL > 100 And SEL <= 190 Then
				BI계정변환 = SEL + 611 - 1 - 100
			End If
		End If
	End Function
	''' <summary>
	''' Resolves a compact index into config.BIARR from typed text with the same cfgFACCODE modes as
	''' GURSEL: 1 returns a number within 1 to BIARR's upper bound, 2 matches codes in the two
	''' GURARR ranges and converts them, 0 and 3 search the text inside BIARR entries.
	''' </summary>
	Function BISEL(SEL As Integer, MSEEK As String) As Integer
		Dim i As Integer, y As Integer, MIX() As String = {}, MIXINDEX() As Integer = {}, frm As frmGURSEL2
		Select Case config.cfgFACCODE
			Case 1
				y = drVAL(MSEEK, True)
				If y >= 1 And y <= config.BIARR.GetUpperBound(0) Then
					'=======================================================================
					BISEL = MSEEK
					Exit Function
				End If
				BISEL = BIMENU(SEL)
				Exit Function
			Case 2
				If Not EMPTY(MSEEK) And drAT("B", MSEEK, False) = 0 Then
					' Example: a code matching GURARR(240) gives 10, and one matching GURARR(615)
					' gives 105.
					For i = 231 To 330
						If drLEFT(config.GURARR(i), 4) = MSEEK Then
							BISEL = i - 231 + 1
							Exit Function
						End If
					Next
					For i = 611 To 700
						If drLEFT(config.GURARR(i), 4) = MSEEK Then
							BISEL = i - 611 + 1 + 100
							Exit Function
						End If
					Next
				End If
				BISEL = BIMENU(SEL)
				Exit Function
			Case 0, 3
				If Not EMPTY(MSEEK) And drAT("B", MSEEK, False) = 0 Then
					MSEEK = STRT(MSEEK, "B", "")
				Else
					BISEL = BIMENU(SEL) : Exit Function
				End If
			Case Else
				Exit Function
		End Select
		For i = 1 To config.BIARR.GetUpperBound(0)
			If drAT(MSEEK, STRT(config.BIARR(i), "", ""), False) > 0 Then AADD(MIXINDEX, i) : arrStrADD(MIX, config.BIARR(i))
		Next
		' Sorting MIX alone would leave MIXINDEX out of step, so each index is read back from the
		' first three characters of the sorted text and the label is cut to characters 5 to 20.
		Array.Sort(MIX)
		For i = 0 To MIX.GetUpperBound(0)
			MIXINDEX(i) = Val(prtSUBS(MIX(i), 1, 3))
			MIX(i) = prtSUBS(MIX(i), 5, 16)
		Next
		If MIX.Length = 1 Then
			BISEL = MIXINDEX(0)
		ElseIf MIX.Length > 1 Then
			frm = New frmGURSEL2 : frm.MARR = MIX.Clone : frm.MARRNO = MIXINDEX.Clone : frm.ShowDialog() : SEL = frm.nReturn : frm.Dispose()
			BISEL = SEL
		Else
			BISEL = BIMENU(SEL)
		End If
	End Function
	''' <summary>
	''' Opens the picker on every BIARR entry with a non-blank label, sorted by label; each item is
	''' the 16-wide label, '│' and its three-character number, which the loop after the sort reads
	''' back as the index.
	''' </summary>
	Function BIMENU(SEL As Integer) As Integer
		Dim i As Integer, MIX() As String = {}, MIXINDEX() As Integer = {}, frm As frmGURSEL2, cx As String
		For i = 1 To config.BIARR.Length - 1
			cx = SUBS(config.BIARR(i), 5, 16)
			If cx.Trim <> "" Then
				' The number goes after the label so that Array.Sort orders the items by label.
				AADD(MIXINDEX, i) : arrStrADD(MIX, prtASPACE(cx, 16, "│") & SUBS(config.BIARR(i), 1, 3))
			End If
		Next
		Array.Sort(MIX)
		For i = 0 To MIX.Length - 1
			MIXINDEX(i) = drVAL(drRIGHT(MIX(i), 3), True)
			MIX(i) = prtSUBS(MIX(i), 1, 16)
		Next : frm = New frmGURSEL2 : frm.Text = "계정콤보[번호순차]" : frm.MARR = MIX.Clone : frm.MARRNO = MIXINDEX.Clone : frm.ShowDialog() : SEL = frm.nReturn : frm.Dispose()
		BIMENU = SEL
	End Function
	''' <summary>
	''' Formats one field of a steel line for pWork. CODE3 characters 1-2 give the pick mode and 3-7
	''' a factor; mode 0 formats the line's own values, while other modes read six '√'-separated
	''' fields from bigo3 into n수량, n단가, n금액, n1장당길이, n1본당길이 and a flag, which is True when the
	''' sixth field is '전표실행'.
	''' </summary>
	Function F철강통합_변환(GYU As String, DANWI As String, CODE3 As String, pWork As String, ea As Decimal, price As Decimal, gum As Decimal, bigo3 As String) As String
		Dim iPICK As Integer, ML As Decimal, n1장당길이 As Decimal, n1본당길이 As Decimal, aTmp() As String
		Dim n수량 As Decimal, n단가 As Decimal, n금액 As Decimal, c절단 As String, m길이 As Integer, c장당금액 As Decimal
		Dim a_규격() As String, s_규격 As String, nYaspeon As Decimal, c_yas_규격 As String, b규격사용 As Boolean, c_yas_단위 As String
		Dim aTmp_yas() As String, c_yas_코드 As String, c_yas_바코드 As String
		iPICK = CInt(drVAL(SUBS(CODE3, 1, 2).Trim, True)) : ML = drVAL(SUBS(CODE3, 3, 5).Trim, True)
		If iPICK = 0 Then
			Select Case pWork
				Case "단위" : Return DANWI
				Case "수량" : Return TRA(ea, config.xxPICEA, "#0.0", -1, -1)
				Case "수정" : Return TRA(ea, config.xxPICEA, "#0.00", -1, -1)
				Case "단가" : Return TRA(price, config.xxPICPR, "#,###", -1, -1)
				Case "압축" : Return ""
				Case "규격" : Return GYU
				Case "절단" : Return GYU
			End Select
		Else
			a_규격 = drSPLIT(bigo3, "√", 6, 1000) : n수량 = drVAL(a_규격(0), True) : n단가 = drVAL(a_규격(1), True) : n금액 = drVAL(a_규격(2), True)
			n1장당길이 = drVAL(a_규격(3), True) : n1본당길이 = drVAL(a_규격(4), True)
			b규격사용 = a_규격(5) = "전표실행"
			Select Case pWork
				Case "단가"
					Return a_규격(5)
				Case "수량"
					Return TRA(n1본당길이, config.xxPICEA, "#,###", -1, -1)
				Case "현금"
					Return IIf(b규격사용, TRA(ea, config.xxPICEA, "#,###", -1, -1), TRA(n1본당길이, config.xxPICEA, "#,###", -1, -1))
				Case "금액"
					If b규격사용 Then Return TRA(price, config.xxPICPR, "#,###", -1, -1)
					' With the flag off, the amount is spread over n1본당길이, and a zero length
					' returns a formatted 0.
					If n1본당길이 = 0 Then Return TRA(0, config.xxPICPR, "#,###", -1, -1)
					Return TRA(gum / n1본당길이, config.xxPICPR, "#,###", -1, -1)
				Case "압축"
					' Mode 11 multiplies the quantity by the CODE3 factor.
					If iPICK = 11 Then Return TRA(ML * ea, config.xxPICEA, "#,###", -1, -1)
					Return TRA(ea, config.xxPICEA, "#,###", -1, -1)
			End Select
		End If
		' For non-zero modes, '절단' splits GYU on '√' and keeps one to three of its parts depending
		' on mode 1 to 6 (mode 2 also cuts the first part at '/' when text follows it), then
		' appends n수량 and, when positive, n금액. '규격' returns the first bigo3 field, since a_규격
		' still holds that split.
		If pWork = "절단" Then
			a_규격 = drSPLIT(GYU, "√", 5, 1000) : c절단 = GYU
			Select Case iPICK
				Case 1 : c절단 = a_규격(0)
				Case 2 : c절단 = a_규격(0) : aTmp_yas = drSPLIT(c절단, "/", 2, 1000) : If aTmp_yas(1).Trim <> "" Then c절단 = aTmp_yas(0).Trim
				Case 3 : c절단 = a_규격(0) & "√" & a_규격(1)
				Case 4 : c절단 = a_규격(0) & "√" & a_규격(1)
				Case 5 : c절단 = a_규격(0) & "√" & a_규격(1) & "√" & a_규격(2)
				Case 6 : c절단 = a_규격(0) & "√" & a_규격(1)
			End Select
			If n금액 > 0 Then
				Return c절단 & "√" & CStr(n수량) & "√" & CStr(n금액)
			Else
				Return c절단 & "√" & CStr(n수량)
			End If
		ElseIf pWork = "규격" Then
			Return a_규격(0)
		End If
	End Function
	''' <summary>
	''' Reads YAS_GYU, YAS_DAN and CODE3 for the item, with ItemRead when no connection is given and
	''' ItemReadFast otherwise, and formats through the overload above; item code 0 returns an empty
	''' string.
	''' </summary>
	Function F철강통합_변환(conn As OleDbConnection, itemcode As Integer, pWork As String, ea As Decimal, price As Decimal, gum As Decimal, bigo3 As String) As String
		Dim 규격 As String, 단위 As String, 코드 As String
		If itemcode = 0 Then Return ""
		If conn Is Nothing Then
			규격 = ItemRead("YAS_GYU", itemcode, False, False)
			단위 = ItemRead("YAS_DAN", itemcode, False, False) : 코드 = ItemRead("CODE3", itemcode, False, False)
		Else
			규격 = ItemReadFast(conn, "YAS_GYU", itemcode, False, False)
			단위 = ItemReadFast(conn, "YAS_DAN", itemcode, False, False) : 코드 = ItemReadFast(conn, "CODE3", itemcode, False, False)
		End If
		Return F철강통합_변환(규격, 단위, 코드, pWork, ea, price, gum, bigo3)
	End Function
End Module
