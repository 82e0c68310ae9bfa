Imports dNet.Core.util
Imports dNet.Core.Function_
Imports dNet.Core.Common
Imports dNet.Core.Common.UI

Partial Public Class BelteVex6
Inherits System.Windows.Forms.Form

	Private Sub 약속납기()
		Dim i As Integer
		Dim j As Integer
		Dim sql As String
		Dim qtySum As Decimal
		Dim amountSum As Decimal
		Dim numFormat As String
		Dim d As Date

		' Month mode steps angj and angk. A period from month 11 to month 2 of the next year
		' yields four labels, with the month wrapping from 12 back to 1 as the year advances.
		If rd연별.Checked Then
			angz.c환경폭디폴트 = "1234567890" & REPL("0", 12)
			angc = FIRSTDAY(angc)
			angd = ENDDAY(angd)
			angj = nYY4(angc)
			angk = CInt(Val(SUBS(angc, 4, 2)))
			Do
				angl = cYY4(angj) & "-" & STRZERO(angk, 2)
				If angl > drLEFT(angd, 5) Then Exit Do
				arrStrADD(angg, angl)
				angk += 1
				If angk > 12 Then
					angj += 1
					angk = 1
				End If
			Loop
		ElseIf rd월별.Checked Then
			' Day mode adds one label per day from dt1's value until the day's YEAR4 passes
			' angd's. mDate is left holding the last formatted day.
			angz.c환경폭디폴트 = "12345678901234567890123456789012" & REPL("0", 31)
			d = dt1.Value
			Do
				mDate = DTOC(d, False, 0)
				If YEAR4(mDate) > YEAR4(angd) Then Exit Do
				arrStrADD(angg, mDate)
				d = d.AddDays(1)
			Loop
		End If


		angz.Text = Me.Text
		angz.Title = angz.Text
		angz.c환경폰트디폴트 = ASPACE("", 20) & "폰트"
		angz.fpS.ColumnHeaderRowCount = 3
		' The grid has five item columns, two per label, then total quantity, total amount and
		' ratio. Four labels give 5 + 8 + 3 = 16 columns.
		angz.fpS.ColumnCount = 5 + angg.Length * 2 + 3

		ReDim angz.spFIELD(angz.fpS.ColumnCount - 1, 2)
		angz.spFIELD(0, 0) = "품 목 명"
		angz.spFIELD(1, 0) = "규 격"
		angz.spFIELD(2, 0) = "단 위"
		angz.spFIELD(3, 0) = "단    가"
		angz.spFIELD(4, 0) = "기초수량"
		angz.fpS.ColumnHeader.Cells(0, 0).Text = Me.Text
		angz.fpS.ColumnHeader.Cells(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		angz.fpS.ColumnHeader.Cells(0, 0).ColumnSpan = angz.fpS.ColumnCount
		angz.fpS.ColumnHeader.Cells(1, 4).Text = "정   상   거   래"
		angz.fpS.ColumnHeader.Cells(2, 4).Text = "기 초 재 고"

		For i = 0 To 3
			angz.fpS.ColumnHeader.Cells(1, i).Text = angz.spFIELD(i, 0)
			angz.fpS.ColumnHeader.Cells(1, i).RowSpan = 2
		Next
		For i = 0 To 2
			For j = 1 To 2
				angz.spFIELD(i, j) = ""
			Next
		Next
		angz.spFIELD(3, 1) = xxPICPR
		angz.spFIELD(3, 2) = ""
		angz.spFIELD(4, 1) = xxPICEA
		angz.spFIELD(4, 2) = "1234567890"

		j = 4
		' Each label takes two adjacent columns. Its row-1 header spans both, and row 2 names
		' quantity and amount.
		For i = 0 To UBound(angg)
			j += 1
			angz.spFIELD(j, 0) = "수량:" & angg(i)
			angz.spFIELD(j, 1) = xxPICEA
			angz.spFIELD(j, 2) = "1234567890"
			angz.fpS.ColumnHeader.Cells(1, j).Text = YEAR4(angg(i))
			angz.fpS.ColumnHeader.Cells(1, j).ColumnSpan = 2
			angz.fpS.ColumnHeader.Cells(2, j).Text = "수 량"

			j += 1
			angz.spFIELD(j, 0) = "금액:" & angg(i)
			angz.spFIELD(j, 1) = xxPICGUM
			angz.spFIELD(j, 2) = "12345678901234567890"
			angz.fpS.ColumnHeader.Cells(2, j).Text = "금 액"
		Next
		j += 1
		angz.spFIELD(j, 0) = "합계수량"
		angz.spFIELD(j, 1) = xxPICEA
		angz.spFIELD(j, 2) = "1234567890"
		angz.fpS.ColumnHeader.Cells(1, j).Text = "합   계"
		angz.fpS.ColumnHeader.Cells(1, j).ColumnSpan = 2
		angz.fpS.ColumnHeader.Cells(2, j).Text = "수 량"

		j += 1
		angz.spFIELD(j, 0) = "합계금액"
		angz.spFIELD(j, 1) = xxPICGUM
		angz.spFIELD(j, 2) = "12345678901234567890"
		angz.fpS.ColumnHeader.Cells(2, j).Text = "금 액"

		j += 1
		angz.spFIELD(j, 0) = "이익율"
		angz.spFIELD(j, 1) = "1234567.90"
		angz.spFIELD(j, 2) = ""
		angz.fpS.ColumnHeader.Cells(1, j).Text = "이익율    %"
		angz.fpS.ColumnHeader.Cells(1, j).RowSpan = 2

		ReDim angz.spEXTEND(-1, -1)
		angz.fp정의(False, False)

		' The customer clause always holds one placeholder. With rd거래처 checked, 0=1 leaves only
		' the customer match. Otherwise 1=1 makes the clause always true, so the bound code is
		' ignored. With rd판매수량 checked only three units pass; otherwise any non-empty unit does.
		sql = "SELECT TODC(B.매출일자) AS DATE1" & _
				",MAX(RTRIM(C.품목명)) AS FIELD1" & _
				",MAX(RTRIM(C.규격명)) AS FIELD2" & _
				",MAX(C.거래단위) AS FIELD3" & _
				",(0)  AS 기초수량" & _
				",SUM(B.매출수량) AS 수량" & _
				",SUM(B.합계금액) AS 금액" & _
				" FROM BB A LEFT JOIN BC B ON A.매출일번=B.매출일번" & _
				" LEFT JOIN CC C ON B.제품코드=C.품목코드" & _
				" WHERE A.매출일자>=?" & _
				" AND A.매출일자<=?" & _
				StrIF(rd거래처.Checked, " AND (0=1", " AND (1=1") & _
				" OR A.거래처코드=?)" & _
				StrIF(rd연별.Checked, " AND C.STR3는연별=1", "") & _
				" AND (C.거래단위" & _
				StrIF(rd판매수량.Checked, "='개' OR C.거래단위='EA' OR C.거래단위='켤레'", ">''") & _
				") GROUP BY TODC(B.매출일자) ORDER BY TODC(B.매출일자)"

		Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(ConnStr)
		Dim ds As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, cn)
		' OLE DB binds ? by position, so these must stay in placeholder order: start, end,
		' customer code.
		ds.SelectCommand.Parameters.AddWithValue("@p1", YEAR4(angc) & "")
		ds.SelectCommand.Parameters.AddWithValue("@p2", YEAR4(angd) & "")
		ds.SelectCommand.Parameters.AddWithValue("@p3", anhj & "")
		angm = New DataTable
		ds.Fill(angm)
		' When no rows come back, the method exits before the form is shown.
		If angm.Rows.Count = 0 Then
			MsgBox("해당 데이터 없습니다.")
			Exit Sub
		End If
		angz.fpS.RowCount = angm.Rows.Count
		numFormat = xxPICEA
		If rd판매금액.Checked Then
			numFormat = xxPICGUM
		End If
		For i = 0 To angm.Rows.Count - 1
			For j = 0 To 2
				angz.fpS.Cells(i, j).Text = CStr(angm.Rows(i)(j))
			Next
			angz.fpS.Cells(i, 3).Text = TRA(CDec(angm.Rows(i)(3)), xxPICPR, "", -1, -1)
			angz.fpS.Cells(i, 4).Text = TRA(CDec(angm.Rows(i)(4)), xxPICEA, "", -1, -1)
			qtySum = 0
			amountSum = 0
			' From index 6, even columns add to the quantity sum and odd ones to the amount sum.
			' Each value is written one grid column to the left.
			For j = 6 To angm.Columns.Count - 1
				If drMOD(j, 2) = 0 Then
					angz.fpS.Cells(i, j - 1).Text = TRA(CDec(angm.Rows(i)(j)), numFormat, "", -1, -1)
					qtySum = CDec(qtySum + angm.Rows(i)(j))
				Else
					angz.fpS.Cells(i, j - 1).Text = TRG(CDec(angm.Rows(i)(j)), numFormat, "")
					amountSum = CDec(amountSum + angm.Rows(i)(j))
				End If
			Next
			angz.fpS.Cells(i, angz.fpS.ColumnCount - 3).Text = TRA(qtySum, numFormat, "", -1, -1) '합계수량
			angz.fpS.Cells(i, angz.fpS.ColumnCount - 2).Text = TRG(amountSum, numFormat, "") '합계금액
			' The ratio is skipped when quantity is zero. For example, an amount of 5000 over a
			' quantity of 20 gives 25000.
			If qtySum <> 0 Then
				angz.fpS.Cells(i, angz.fpS.ColumnCount - 1).Text = TRG(amountSum / qtySum * 100, "12345678.98", "") '이익율
			End If
		Next i
		angz.P합계표시(False, False, "합            계", 0, False, 1, False)
		' The last row's ratio is recomputed from that row's total cells, parsed back from their
		' text.
		qtySum = CDec(angz.fpS.Cells(angz.fpS.RowCount - 1, angz.fpS.ColumnCount - 3).Text)
		amountSum = CDec(angz.fpS.Cells(angz.fpS.RowCount - 1, angz.fpS.ColumnCount - 2).Text)
		If qtySum <> 0 Then
			angz.fpS.Cells(angz.fpS.RowCount - 1, angz.fpS.ColumnCount - 1).Text = TRG(amountSum / qtySum * 100, "12345678.98", "") '이익율
		End If

		' A result of 0 makes the form a child of n메인폼; otherwise it opens as a separate window.
		If cfg숫자("없으면 출력", "", "") = 0 Then
			angz.MdiParent = n메인폼
		End If

		angz.Show()

	End Sub

End Class
