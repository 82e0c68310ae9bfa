Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Partial Public Class BriveLix
	Inherits System.Windows.Forms.Form

	Private Sub F구매수금지출일보()

		' PBar1 gets three steps. 진행단계 goes from 0 to 1 only once data is found, and adcq is set
		' True only at the very end, so an early exit leaves adcq as it was.
		PBar1.Maximum = 3 : 진행단계 = 0

		Dim conn As New OleDbConnection(ConnStr)
		Dim da As OleDbDataAdapter
		Dim dtData, dtDay As DataTable
		Dim i, j, row As Integer
		Dim inAmt, outAmt, inExAmt, outExAmt As Decimal
		Dim payIdx As Integer
		Dim sqlX As String
		Dim outPos As Integer
		Dim saleC1, saleC2, saleC3, saleC4, saleEtc As Decimal
		Dim retC1, retC2, retC3, retC4, retEtc As Decimal
		작업제목표시("재발행(결제계좌 재정의 전)")
		If rd본사.Checked = True Then
			outPos = -1
		Else
			outPos = Array.IndexOf(OUTARR, 지점배열(0))
		End If

		conn.Open()
		da = New OleDbDataAdapter("select * from 일별명세 where " & "삭제일자 IS Null order by idx,결제방법,수입금액", conn)
		dtDay = New DataTable
		da.Fill(dtDay)
		dtDay.DefaultView.Sort = "결제방법<>40,매출<>1,idx"

		' The three ? marks are bound by position, not by name, so the AddWithValue calls below
		' must stay in this order: util.cYY(adcv) first, then adct and adcu as the range bounds.
		' Only undeleted rows with 채널구분 17 and 대분류구분 outside 1 to 3 are kept.
		sqlX = "select * from 일별명세 where " & "거래일자=? " & "and 대분류구분 not in (1,2,3) and 삭제일자 IS Null " & " and 거래일자 between ? and ? " & " and 채널구분=17 " & " order by idx,결제방법,수입금액"

		da = New OleDbDataAdapter(sqlX, conn)
		da.SelectCommand.Parameters.AddWithValue("?", util.cYY(adcv))
		da.SelectCommand.Parameters.AddWithValue("?", adct)
		da.SelectCommand.Parameters.AddWithValue("?", adcu)

		dtData = New DataTable
		da.Fill(dtData)

		' With no rows, the connection is closed, the cursor restored and 자료없음진행해제(False) called
		' before the message, so no print window is created or registered.
		If dtData.Rows.Count = 0 Then
			conn.Close() : Me.Cursor = Cursors.Arrow
			자료없음진행해제(False)
			MsgBox("데이타가 없습니다")
			Exit Sub
		End If

		진행단계 = 1

		인쇄창 = New frmPRINT

		' The new print form is added to al독립폼 as a two-item array of the form and an empty
		' string.
		al독립폼.Add(New Object() {인쇄창, ""})

		With 인쇄창
			' Each spFIELD entry describes one column as name, format and alignment. The first is
			' the row label with no format, and the other 21 use xxPICGUM, matching the columns 1
			' to 21 filled below.
			.spFIELD = New String(,) { _
			{"idx", "", ""}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER}, _
			{"xxPICGUM", xxPICGUM, HAL_CENTER} _
			}

			.spEXTEND = New String(-1, -1) {}

			.Text = "체인모터 일계표"

			.Title = .Text

			' Width and font lists are pipe-separated with one entry per column, 21 entries each.
			.c환경폭디폴트 = "3|4|4|4|6|4|4|4|4|4|5|5|4|4|4|3|4|5|5|4|4"
			.c환경폰트디폴트 = "굴림,9,600,|굴림,9,600,|굴림,9,600,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,10,700,|굴림,9,600,|굴림,9,600,|굴림,10,700,|굴림,9,600,|굴림,9,600,|굴림,9,600"

			.is차트지원 = False

			' Column 0 holds labels and is left-aligned, all amount columns are right-aligned, and
			' every cell is text because TRG writes amounts as strings.
			.fpS.Columns(0, 0).HorizontalAlignment = CellHorizontalAlignment.Left
			.fpS.Columns(1, .fpS.ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right

			.fpS.Columns(0, .fpS.ColumnCount - 1).CellType = New TextCellType

			fpUTIL.fp속성복사(.fpS, myFP일계표_Sheet1, False)
		End With

		' Equal start and end give a one-year subtitle; otherwise both years are shown.
		If adct = adcu Then
			인쇄창.SubTitle = New String() {YEAR4(adct) & "년"}
		Else
			인쇄창.SubTitle = New String() {YEAR4(adct) & "년 ~ " & YEAR4(adcu)}
		End If

		With 인쇄창.fpS
			' Clearing first makes rows start at index 0. Each row is then appended with RowCount
			' += 1 and addressed as RowCount - 1.
			.RowCount = 0

			' The total row is written only when rd지점 is not checked.
			If rd지점.Checked = False Then

				.RowCount += 1 : row = .RowCount - 1

				.Cells(row, 0).Text = "합      계"
				For j = 0 To dtData.DefaultView.Count - 1
					With dtData.DefaultView(j)
						' NullToNum turns a null category into 0. When adcl contains the category,
						' the amount goes to the excluded total instead of the regular one.
						addt = Convert.ToInt32(NullToNum(.Item("수입지출구분")))
						' 매출 values 1 or 3 add cash plus bank income, and 2 or 4 add cash plus
						' bank expense; other values add nothing. For example, 10,000 cash and
						' 5,000 bank income in a non-excluded category adds 15,000 to inAmt.
						Select Case .Item("매출")
							Case 1, 3
								If adcl.IndexOf(addt) > -1 Then ' 제외
									inExAmt += .Item("현금수입금액") + .Item("통장수입금액")
								Else
									inAmt += .Item("현금수입금액") + .Item("통장수입금액")
								End If
							Case 2, 4
								If adcl.IndexOf(addt) > -1 Then ' 제외
									outExAmt += .Item("현금지출금액") + .Item("통장지출금액")
								Else
									outAmt += .Item("현금지출금액") + .Item("통장지출금액")
								End If
						End Select
					End With
				Next

				' Columns 1 to 3 are regular, excluded and total income, and 4 to 6 the same for
				' expense. Column 7 is total income minus total expense, e.g. 15,000+2,000 in and
				' 8,000+1,000 out gives 8,000.
				.Cells(row, 1).Text = TRG(inAmt, xxPICGUM, "")
				.Cells(row, 2).Text = TRG(inExAmt, xxPICGUM, "")
				.Cells(row, 3).Text = TRG(inAmt + inExAmt, xxPICGUM, "")
				.Cells(row, 4).Text = TRG(outAmt, xxPICGUM, "")
				.Cells(row, 5).Text = TRG(outExAmt, xxPICGUM, "")
				.Cells(row, 6).Text = TRG(outAmt + outExAmt, xxPICGUM, "")
				.Cells(row, 7).Text = TRG((inAmt + inExAmt) - (outAmt + outExAmt), xxPICGUM, "")

				' Each RowFilter assignment replaces the previous one. Category 40 rows are summed
				' as card returns and all other categories as card sales, both limited to 카드매출=1.
				outPos = -1 : dtData.DefaultView.RowFilter = "수입지출구분<>40 and " & "카드매출=1 and " & "idx=" & outPos
				For i = 0 To dtData.DefaultView.Count - 1
					With dtData.DefaultView(i)
						' 결제방법 picks the bucket: 57 the first, 12 the second, 18 or 127 the third,
						' 33 or 139 the fourth, and anything else, including null read as 0, the
						' etc bucket. The same mapping is repeated in three more loops, so a
						' change must be made in all four.
						Dim payKind As Decimal = NullToNum(.Item("결제방법"))
						If payKind = 57 Then
							saleC1 += .Item("카드지출금액")
						ElseIf payKind = 12 Then
							saleC2 += .Item("카드지출금액")
						ElseIf payKind = 18 OrElse payKind = 127 Then
							saleC3 += .Item("카드지출금액")
						ElseIf payKind = 33 OrElse payKind = 139 Then
							saleC4 += .Item("카드지출금액")
						Else
							saleEtc += .Item("카드지출금액")
						End If
					End With
				Next

				' Columns 8 to 12 are card sales per bucket and 13 is their sum; columns 14 to 19
				' repeat this layout for returns.
				.Cells(row, 8).Text = TRG(saleC1, xxPICGUM, "")
				.Cells(row, 9).Text = TRG(saleC2, xxPICGUM, "")
				.Cells(row, 10).Text = TRG(saleC3, xxPICGUM, "")
				.Cells(row, 11).Text = TRG(saleC4, xxPICGUM, "")
				.Cells(row, 12).Text = TRG(saleEtc, xxPICGUM, "")
				.Cells(row, 13).Text = TRG(saleC1 + saleC2 + saleC3 + saleC4 + saleEtc, xxPICGUM, "")

				dtData.DefaultView.RowFilter = "수입지출구분=40 and " & "카드매출=1 and " & "idx=" & outPos
				For i = 0 To dtData.DefaultView.Count - 1
					With dtData.DefaultView(i)
						Dim payKind As Decimal = NullToNum(.Item("결제방법"))
						If payKind = 57 Then
							retC1 += .Item("카드지출금액")
						ElseIf payKind = 12 Then
							retC2 += .Item("카드지출금액")
						ElseIf payKind = 18 OrElse payKind = 127 Then
							retC3 += .Item("카드지출금액")
						ElseIf payKind = 33 OrElse payKind = 139 Then
							retC4 += .Item("카드지출금액")
						Else
							retEtc += .Item("카드지출금액")
						End If
					End With
				Next

				.Cells(row, 14).Text = TRG(retC1, xxPICGUM, "")
				.Cells(row, 15).Text = TRG(retC2, xxPICGUM, "")
				.Cells(row, 16).Text = TRG(retC3, xxPICGUM, "")
				.Cells(row, 17).Text = TRG(retC4, xxPICGUM, "")
				.Cells(row, 18).Text = TRG(retEtc, xxPICGUM, "")
				.Cells(row, 19).Text = TRG(retC1 + retC2 + retC3 + retC4 + retEtc, xxPICGUM, "")

				' Column 20 is all card sales minus all returns, and column 21 is the same for the
				' first bucket only. For example, 50,000 sold and 5,000 returned there gives
				' 45,000.
				.Cells(row, 20).Text = TRG(((saleC1 + saleC2 + saleC3 + saleC4 + saleEtc) - (retC1 + retC2 + retC3 + retC4 + retEtc)), xxPICGUM, "")

				.Cells(row, 21).Text = TRG(saleC1 - retC1, xxPICGUM, "")

			End If

			' One row is written per 지점배열 entry, in array order, reading 지점배열 0-based through i -
			' 1.
			For i = 1 To 지점배열.Length
				.RowCount += 1 : row = .RowCount - 1

				payIdx = 지점배열(i - 1)

				' The row label comes from the 결제수단 record whose Idx is payIdx.
				.Cells(row, 0).Text = GuraeReadFast(conn, "SELECT * FROM 결제수단 WHERE Idx=", payIdx, False, False)

				' The totals are reset for each account; otherwise the total row's sums or the
				' previous account's sums would carry over.
				inAmt = 0 : inExAmt = 0 : outAmt = 0 : outExAmt = 0

				' Unlike the total row, which uses 1 to 4, this row counts 매출 22 as income and 23
				' as expense, and category 40 rows are filtered out beforehand.
				dtData.DefaultView.RowFilter = "수입지출구분<>40 and " & "결제방법=" & payIdx

				For j = 0 To dtData.DefaultView.Count - 1
					With dtData.DefaultView(j)
						addt = Convert.ToInt32(NullToNum(.Item("수입지출구분")))
						Select Case .Item("매출")
							Case 22
								If adcl.IndexOf(addt) > -1 Then ' 제외
									inExAmt += .Item("현금수입금액") + .Item("통장수입금액")
								Else
									inAmt += .Item("현금수입금액") + .Item("통장수입금액")
								End If
							Case 23
								If adcl.IndexOf(addt) > -1 Then ' 제외
									outExAmt += .Item("현금지출금액") + .Item("통장지출금액")
								Else
									outAmt += .Item("현금지출금액") + .Item("통장지출금액")
								End If
						End Select
					End With
				Next

				.Cells(row, 1).Text = TRG(inAmt, xxPICGUM, "")
				.Cells(row, 2).Text = TRG(inExAmt, xxPICGUM, "")
				.Cells(row, 3).Text = TRG(inAmt + inExAmt, xxPICGUM, "")
				.Cells(row, 4).Text = TRG(outAmt, xxPICGUM, "")
				.Cells(row, 5).Text = TRG(outExAmt, xxPICGUM, "")
				.Cells(row, 6).Text = TRG(outAmt + outExAmt, xxPICGUM, "")
				.Cells(row, 7).Text = TRG((inAmt + inExAmt) - (outAmt + outExAmt), xxPICGUM, "")

				' The sale buckets are cleared before each account's card loops, just as the
				' return buckets are below.
				saleC1 = 0 : saleC2 = 0 : saleC3 = 0 : saleC4 = 0 : saleEtc = 0

				outPos = Array.IndexOf(OUTARR, payIdx)

				dtData.DefaultView.RowFilter = "수입지출구분<>40 and " & "카드매출=1 and " & "결제방법=" & outPos

				For j = 0 To dtData.DefaultView.Count - 1
					With dtData.DefaultView(j)
						Dim payKind As Decimal = NullToNum(.Item("결제방법"))
						If payKind = 57 Then
							saleC1 += .Item("카드지출금액")
						ElseIf payKind = 12 Then
							saleC2 += .Item("카드지출금액")
						ElseIf payKind = 18 OrElse payKind = 127 Then
							saleC3 += .Item("카드지출금액")
						ElseIf payKind = 33 OrElse payKind = 139 Then
							saleC4 += .Item("카드지출금액")
						Else
							saleEtc += .Item("카드지출금액")
						End If
					End With
				Next

				.Cells(row, 8).Text = TRG(saleC1, xxPICGUM, "")
				.Cells(row, 9).Text = TRG(saleC2, xxPICGUM, "")
				.Cells(row, 10).Text = TRG(saleC3, xxPICGUM, "")
				.Cells(row, 11).Text = TRG(saleC4, xxPICGUM, "")
				.Cells(row, 12).Text = TRG(saleEtc, xxPICGUM, "")
				.Cells(row, 13).Text = TRG(saleC1 + saleC2 + saleC3 + saleC4 + saleEtc, xxPICGUM, "")

				' =============================================================================
				retC1 = 0 : retC2 = 0 : retC3 = 0 : retC4 = 0 : retEtc = 0

				dtData.DefaultView.RowFilter = "수입지출구분=40 and " & "카드매출=1 and " & "결제방법=" & outPos
				For j = 0 To dtData.DefaultView.Count - 1
					With dtData.DefaultView(j)
						Dim payKind As Decimal = NullToNum(.Item("결제방법"))
						If payKind = 57 Then
							retC1 += .Item("카드지출금액")
						ElseIf payKind = 12 Then
							retC2 += .Item("카드지출금액")
						ElseIf payKind = 18 OrElse payKind = 127 Then
							retC3 += .Item("카드지출금액")
						ElseIf payKind = 33 OrElse payKind = 139 Then
							retC4 += .Item("카드지출금액")
						Else
							retEtc += .Item("카드지출금액")
						End If
					End With
				Next

				.Cells(row, 14).Text = TRG(retC1, xxPICGUM, "")
				.Cells(row, 15).Text = TRG(retC2, xxPICGUM, "")
				.Cells(row, 16).Text = TRG(retC3, xxPICGUM, "")
				.Cells(row, 17).Text = TRG(retC4, xxPICGUM, "")
				.Cells(row, 18).Text = TRG(retEtc, xxPICGUM, "")
				.Cells(row, 19).Text = TRG(retC1 + retC2 + retC3 + retC4 + retEtc, xxPICGUM, "")

				.Cells(row, 20).Text = TRG(((saleC1 + saleC2 + saleC3 + saleC4 + saleEtc) - (retC1 + retC2 + retC3 + retC4 + retEtc)), xxPICGUM, "")

				.Cells(row, 21).Text = TRG(saleC1 - retC1, xxPICGUM, "")

			Next
		End With

		' The connection is closed before P합계출력 is called with column 0, and adcq then records
		' that the report was fully built.
		conn.Close() : 인쇄창.P합계출력(인쇄창.fpS, 0)
		adcq = True
	End Sub

End Class
