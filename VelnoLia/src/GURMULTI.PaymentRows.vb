Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Partial Public Class GURMULTI
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each entry is an indexable record read in six positions: quantity, lookup code, unit price,
	''' unpaid amount, print name and customer text.
	''' </summary>
	Dim al결제행 As System.Collections.ArrayList
	Dim s총출고액합산항목 As String = ""  '총출고액란 합산 항목
	Dim vlr, vls, d총입금액, d총출고액, d총입금액비고A, d총출고액비고A, d총회수금액, d총회수할인금액 As Decimal
	Dim b품목란헤더수집 As Boolean
	
	'날짜
    Private Sub F행추가(ByRef ParamSeq As Integer, ByRef nD行 As Integer, ByRef ParamDate As Integer, ByRef co As Integer, ByVal ParamConn As OleDbConnection)
		co = 1
		' The counter is raised before use, so a caller starting at 0 gets 1 on the first row, and
		' the new value goes back through ByRef.
		ParamSeq = ParamSeq + 1
		FpsDB.RowCount += 1
		' The new row is always the last one, and its index is returned through nD行 so the caller
		' can keep filling it.
		nD行 = FpsDB.RowCount - 1
		
		FpsDB.Cells(nD行, fpDB유틸.pos("년월일", True, True)).Text = F날짜란(ParamConn, ParamDate, ParamSeq)
		FpsDB.Cells(nD行, fpDB유틸.pos("일련번호", True, True)).Text = ParamSeq
		
	End Sub
	
    Private Sub F페이지소계(ByVal ParamFirstPar As Integer)
		Dim nD行 As Integer
		Dim 전판매가총계 As Decimal
		Dim 판매가누계 As Decimal
		Dim 부가세누계 As Decimal
		Dim 메인 As Decimal
		Dim 누계 As Decimal
		
		전판매가총계 = 0
		판매가누계 = 0
		부가세누계 = 0
		메인 = 0
		누계 = 0
		
		' If ParamFirstPar is past the last row, the loop body never runs and nothing changes.
		For nD行 = ParamFirstPar To FpsDB.RowCount - 1
			If FpsDB.RowCount > 0 Then
				전판매가총계 = 전판매가총계 + drVAL(FpsDB.Cells(nD行, fpDB유틸.pos("g판금액", True, True)).Text, True)
				판매가누계 = 판매가누계 + drVAL(FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text, True)
				부가세누계 = 부가세누계 + drVAL(FpsDB.Cells(nD行, fpDB유틸.pos("g부부금액", True, True)).Text, True)
				
				메인 = 메인 + drVAL(FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text, True)
				누계 = 누계 + drVAL(FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text, True)
				
				' Every sum above is read from the row's own cells before this block overwrites
				' them, so a total includes each row's original value once. In mode 1, rows with
				' g판판금액 100, 200 and 300 end up showing 100, 300 and 600.
				Select Case cfgGPAGESOGE
					Case 1
						FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text = TRA(전판매가총계, xxPICEA, "%11s", -1, -1)
						FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text = TRG(판매가누계, xxPICGUM, "%11s")
						FpsDB.Cells(nD行, fpDB유틸.pos("g부부금액", True, True)).Text = TRG(부가세누계, xxPICGUM, "%11s")
						
						FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text = TRA(메인, xxPICEA, "%11s", -1, -1)
						FpsDB.Cells(nD行, fpDB유틸.pos("g파판출력금액", True, True)).Text = TRG(누계, xxPICGUM, "%11s")
					' In mode 2 the same running totals appear only on the last row; with 100, 200
					' and 300, rows one and two are blanked and row three shows 600.
					Case 2
						If nD行 = FpsDB.RowCount - 1 Then
							FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text = TRA(전판매가총계, xxPICEA, "%11s", -1, -1)
							FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text = TRG(판매가누계, xxPICGUM, "%11s")
							FpsDB.Cells(nD行, fpDB유틸.pos("g부부금액", True, True)).Text = TRG(부가세누계, xxPICGUM, "%11s")
							FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text = TRA(메인, xxPICEA, "%11s", -1, -1)
							FpsDB.Cells(nD行, fpDB유틸.pos("g파판출력금액", True, True)).Text = TRG(누계, xxPICGUM, "%11s")
						Else
							FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text = ""
							FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text = ""
							FpsDB.Cells(nD行, fpDB유틸.pos("g부부금액", True, True)).Text = ""
							
							FpsDB.Cells(nD行, fpDB유틸.pos("g판급출력금액", True, True)).Text = ""
							FpsDB.Cells(nD行, fpDB유틸.pos("g판부출력금액", True, True)).Text = ""
							FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text = ""
							
							FpsDB.Cells(nD行, fpDB유틸.pos("g파판출력금액", True, True)).Text = ""
						End If
					' Modes 3, 4, 7 and 8 only blank columns, each mode a different set. Any other
					' value leaves every cell as read.
					Case 3
						FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g부부금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g판급출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g판부출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g판판출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g파판출력금액", True, True)).Text = ""
					Case 4
						FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g부부금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g파판출력금액", True, True)).Text = ""
					Case 7
						FpsDB.Cells(nD行, fpDB유틸.pos("g판급출력금액", True, True)).Text = ""
					Case 8
						FpsDB.Cells(nD行, fpDB유틸.pos("g판조출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g판판금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g파조출력금액", True, True)).Text = ""
						FpsDB.Cells(nD行, fpDB유틸.pos("g파판출력금액", True, True)).Text = ""
				End Select
			End If
			
		Next 
		
	End Sub
	'품목자료없이 입금자료만 있을때
	Function 품목없이입금내역만있을때(ByVal ParamConn As OleDbConnection, ByRef nRow검색창 As Integer, ByRef nPage As Integer, ByRef co As Integer)
		Dim nD行 As Integer
		Dim i As Integer
		Dim vn거래처 As String
		Dim str거래처 As String
		Dim vn수량 As Integer
		Dim vn단가 As Decimal
		Dim vs출력품명 As String
		Dim vl미지급 As Decimal
		Dim vbl적립금 As Boolean
		Dim nDnext As Integer
		Dim vn금액 As Decimal
		
		Dim nF As Integer
		
		co = 1
		
		' nPage is both the page counter returned by reference and the sequence number printed on
		' the new row.
		nPage = nPage + 1
		FpsDB.RowCount += 1
		nD行 = FpsDB.RowCount - 1
		FpsDB.Cells(nD行, fpDB유틸.pos("년월일", True, True)).Text = F날짜란(ParamConn, nRow검색창, nPage)
		FpsDB.Cells(nD行, fpDB유틸.pos("일련번호", True, True)).Text = CStr(nPage)
		
		'거래처
		nF = CInt(drVAL(FpS.Cells(nRow검색창, fp검색창유틸.pos("거래처코드", True, True)).Text, True))
		If nF > 0 Then
			FpsDB.Cells(nD行, fpDB유틸.pos("거래처", True, True)).Text = GuraeReadFast(ParamConn, "거래처", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("주소", True, True)).Text = GuraeReadFast(ParamConn, "주소", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("전화", True, True)).Text = GuraeReadFast(ParamConn, "전화", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("FAX", True, True)).Text = GuraeReadFast(ParamConn, "FAX", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("호칭", True, True)).Text = GuraeReadFast(ParamConn, "호칭", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("담당자명", True, True)).Text = GuraeReadFast(ParamConn, "담당자명", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("사업자번호", True, True)).Text = GuraeReadFast(ParamConn, "사업자번호", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("업태", True, True)).Text = GuraeReadFast(ParamConn, "업태", nF, False, False)
			FpsDB.Cells(nD行, fpDB유틸.pos("시저", True, True)).Text = CStr(nF)
		End If
		
		' Set true as soon as any first-column value gives drAT("12", ...) a positive result. The
		' scan stops at that first hit, and the flag then governs whether print names are appended
		' for every entry below.
		vbl적립금 = False
		For i = 0 To ar품목란정의.GetUpperBound(0)
			If drAT("12", ar품목란정의(i, 0).ToString(), False) > 0 Then
				vbl적립금 = True
				Exit For
			End If
		Next 
		
		For	i = 0 To al결제행.Count - 1
			' Option Strict Off lets these late-bound reads convert implicitly; a value that
			' cannot convert to the target type throws at run time.
			vn수량 = al결제행.Item(i)(0)
			nDnext = al결제행.Item(i)(1)
			vn단가 = al결제행.Item(i)(2)
			vl미지급 = al결제행.Item(i)(3)
			vs출력품명 = al결제행.Item(i)(4)
			str거래처 = al결제행.Item(i)(5)
			
			' Only a positive code triggers the GuraeRead lookup; zero or negative gives an empty
			' name.
			If nDnext > 0 Then
				vn거래처 = GuraeRead("12", nDnext, False, False)
			Else
				vn거래처 = ""
			End If
			
			' The column name is numbered from one, so entry 0 fills "품  목1" and entry 1 fills "품
			' 목2".
			FpsDB.Cells(nD行, fpDB유틸.pos("품  목" & i + 1, True, True)).Text = SUBS(str거래처, 4, 5) & "    " & KSTR2(vn수량, 0) & "   " & vn거래처 & " " & StrIF(vbl적립금, vs출력품명, "")
			
			If cfgGITEM_EXT = 1 Then FpsDB.Cells(nD行, fpDB유틸.pos("품  목" & i + 1, True, True)).Text &= _
				vbTab & _
				TRA(vn단가 + vl미지급, xxPICGUM, "%11s", -1, -1).Trim()
			
			' Unit price 1000 with unpaid 200: mode 1 writes 1200 and 200 into the "98" and "99"
			' columns, mode 2 writes 1000 and 200 into "90" and "91", and any other mode writes
			' 1200 into "90" and clears "92".
			Select Case cfg숫자("초기화", "미지급금액", "")
				Case 1
					FpsDB.Cells(nD行, fpDB유틸.pos("98" & PSTR(CDec(i + 1)), True, True)).Text = TRG(vn단가 + vl미지급, xxPICGUM, "%11s")
					FpsDB.Cells(nD行, fpDB유틸.pos("99" & PSTR(CDec(i + 1)), True, True)).Text = TRG(vl미지급, xxPICVAT, "%11s") & " "
				Case 2
					FpsDB.Cells(nD行, fpDB유틸.pos("90" & PSTR(CDec(i + 1)), True, True)).Text = TRG(vn단가, xxPICGUM, "%11s")
					FpsDB.Cells(nD行, fpDB유틸.pos("91" & PSTR(CDec(i + 1)), True, True)).Text = TRG(vl미지급, xxPICVAT, "%11s") & " "
				Case Else
					FpsDB.Cells(nD行, fpDB유틸.pos("90" & PSTR(CDec(i + 1)), True, True)).Text = TRG(vn단가 + vl미지급, xxPICGUM, "%11s")
					FpsDB.Cells(nD行, fpDB유틸.pos("92" & PSTR(CDec(i + 1)), True, True)).Text = ""
			End Select
			
			' A single entry with a blank name and blank print name adds nothing to the combined
			' column. With two or more entries, each one always appends a tab-separated segment.
			If vn거래처.Trim() <> "" Or vs출력품명.Trim() <> "" Or al결제행.Count > 1 Then
				If drAT("9", vn거래처, False) > 0 Then vs출력품명 = STRT(vs출력품명, "9", "")
				
				With FpsDB.Cells(nD行, fpDB유틸.pos("품  목", True, True))
					.Text = .Text & vbTab & KSTR2(vn수량, 0) & vbTab & _
						(vn거래처 & " " & vs출력품명).Trim() & vbTab & _
						TRA(vn단가 + vl미지급, xxPICGUM, "%11s", -1, -1).Trim() & vbTab
				End With
			End If
		Next 
		
		' The same amount from the search grid is written to both the "100" and "101" columns.
		vn금액 = drVAL(FpS.Cells(nRow검색창, fp검색창유틸.pos("5", True, True)).Text, True)
		FpsDB.Cells(nD行, fpDB유틸.pos("100", True, True)).Text = TRG(vn금액, xxPICGUM, "%11s")
		FpsDB.Cells(nD行, fpDB유틸.pos("101", True, True)).Text = TRG(vn금액, xxPICGUM, "%11s")
	End Function
	
End Class
