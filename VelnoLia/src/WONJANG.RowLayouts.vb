Option Strict Off
Option Explicit On
Partial Public Class WONJANG
	Inherits System.Windows.Forms.Form
	
	Dim arvv As String
	Dim asae As System.Collections.ArrayList
	Dim asdh As Decimal
	Dim asdv As String
	Dim asdx As String
	
	''' <summary>
	''' Layout 1 writes ten columns into the last row of the grid.
	''' </summary>
	Private Sub asey()
		frm출력.isCSV포맷강제출력 = True
		
		frm출력.Text = util.STRT(util.DTOC4(dt1.Value, False), "", "")
		
		' Columns 1, 3 and 9 go into a직접수정가능컬럼. This routine never writes column 3 and sets column
		' 9 to an empty string.
		frm출력.a직접수정가능컬럼 = New Integer() {1, 3, 9}
		' The header is written only when the grid holds exactly one row. With RowCount 3, i = 2
		' and row 2 is filled from list element 2.
		Dim i As Integer = frm출력.fpS.RowCount - 1
		If i = 0 Then
			frm출력.fpS.ColumnHeader.Cells(0, 0).Text = "진료년"
			frm출력.fpS.ColumnHeader.Cells(0, 1).Text = "코드"
			frm출력.fpS.ColumnHeader.Cells(0, 2).Text = "내역"
			frm출력.fpS.ColumnHeader.Cells(0, 3).Text = "요양기관기호"
			frm출력.fpS.ColumnHeader.Cells(0, 4).Text = "금액"
			frm출력.fpS.ColumnHeader.Cells(0, 5).Text = "COMPANY_CODE"
			frm출력.fpS.ColumnHeader.Cells(0, 6).Text = "약속번호"
			frm출력.fpS.ColumnHeader.Cells(0, 7).Text = "진료일자"
			frm출력.fpS.ColumnHeader.Cells(0, 8).Text = "시장구분"
			frm출력.fpS.ColumnHeader.Cells(0, 9).Text = "지사기호"
		End If
		Dim j As Integer = i
		
		frm출력.fpS.Cells(i, 0).Value = util.drVAL(util.STRT(util.YEAR4(s전표), "", ""), True)
		frm출력.fpS.Cells(i, 1).Value = 1
		frm출력.fpS.Cells(i, 2).CellType = util_Farpoint.TxtCell
		' When cfg숫자 for cbo보건소코드 returns 1, column 2 takes arvv whole. Otherwise it takes the
		' first element that util.drSPLIT returns from s적요.
		If util.cfg숫자("cbo보건소코드", "0", "") = 1 Then
			frm출력.fpS.Cells(i, 2).Value = arvv
		Else
			frm출력.fpS.Cells(i, 2).Value = util.drSPLIT(s적요, "", 2, 1000)(0)
		End If
		' If i계정 is 19, 22 or 23, the amount comes from arze and column 5 from arzc at the same
		' index. Any other value takes the amount from aryr and writes the single asdx into column
		' 5 for every row.
		If i계정 = 23 Or i계정 = 22 Or i계정 = 19 Then
			frm출력.fpS.Cells(i, 4).Value = util.drVAL(util.STRT(CStr(arze(j)), "", ""), True)
			frm출력.fpS.Cells(i, 5).Text = CStr(arzc(j))
		Else
			frm출력.fpS.Cells(i, 4).Value = util.drVAL(util.STRT(CStr(aryr(j)), "", ""), True)
			frm출력.fpS.Cells(i, 5).Text = asdx
		End If
		
		' Columns 6 and 7 both come from the same arxr entry: the slices util.SUBS takes from
		' start 1 for 6 and from start 11 for 10, each trimmed.
		frm출력.fpS.Cells(i, 6).Text = util.SUBS(CStr(arxr(j)), 1, 6).Trim
		frm출력.fpS.Cells(i, 7).Text = util.SUBS(CStr(arxr(j)), 11, 10).Trim
		
		frm출력.fpS.Cells(i, 8).Value = util.TRA(d행수량, config.xxPICEA, "", -1, -1).Trim
		frm출력.fpS.Cells(i, 9).Value = ""
		
		' Clears any formula across columns 0 to 9 of this row, so the cells keep the plain values
		' just written.
		frm출력.fpS.Cells(i, 0, i, 9).Formula = Nothing
	End Sub
	
	''' <summary>
	''' Layout 2 repeats layout 1 line for line, so a change made to only one of them leaves the
	''' other unchanged.
	''' </summary>
	Private Sub asez()
		frm출력.isCSV포맷강제출력 = True
		
		frm출력.Text = util.STRT(util.DTOC4(dt1.Value, False), "", "")
		frm출력.a직접수정가능컬럼 = New Integer() {1, 3, 9}
		Dim i As Integer = frm출력.fpS.RowCount - 1
		If i = 0 Then
			frm출력.fpS.ColumnHeader.Cells(0, 0).Text = "진료년"
			frm출력.fpS.ColumnHeader.Cells(0, 1).Text = "코드"
			frm출력.fpS.ColumnHeader.Cells(0, 2).Text = "내역"
			frm출력.fpS.ColumnHeader.Cells(0, 3).Text = "요양기관기호"
			frm출력.fpS.ColumnHeader.Cells(0, 4).Text = "금액"
			frm출력.fpS.ColumnHeader.Cells(0, 5).Text = "COMPANY_CODE"
			frm출력.fpS.ColumnHeader.Cells(0, 6).Text = "약속번호"
			frm출력.fpS.ColumnHeader.Cells(0, 7).Text = "진료일자"
			frm출력.fpS.ColumnHeader.Cells(0, 8).Text = "시장구분"
			frm출력.fpS.ColumnHeader.Cells(0, 9).Text = "지사기호"
		End If
		Dim j As Integer = i
		
		frm출력.fpS.Cells(i, 0).Value = util.drVAL(util.STRT(util.YEAR4(s전표), "", ""), True)
		frm출력.fpS.Cells(i, 1).Value = 1
		frm출력.fpS.Cells(i, 2).CellType = util_Farpoint.TxtCell
		If util.cfg숫자("cbo보건소코드", "0", "") = 1 Then
			frm출력.fpS.Cells(i, 2).Value = arvv
		Else
			frm출력.fpS.Cells(i, 2).Value = util.drSPLIT(s적요, "", 2, 1000)(0)
		End If
		If i계정 = 23 Or i계정 = 22 Or i계정 = 19 Then
			frm출력.fpS.Cells(i, 4).Value = util.drVAL(util.STRT(CStr(arze(j)), "", ""), True)
			frm출력.fpS.Cells(i, 5).Text = CStr(arzc(j))
		Else
			frm출력.fpS.Cells(i, 4).Value = util.drVAL(util.STRT(CStr(aryr(j)), "", ""), True)
			frm출력.fpS.Cells(i, 5).Text = asdx
		End If
		
		frm출력.fpS.Cells(i, 6).Text = util.SUBS(CStr(arxr(j)), 1, 6).Trim
		frm출력.fpS.Cells(i, 7).Text = util.SUBS(CStr(arxr(j)), 11, 10).Trim
		
		frm출력.fpS.Cells(i, 8).Value = util.TRA(d행수량, config.xxPICEA, "", -1, -1).Trim
		frm출력.fpS.Cells(i, 9).Value = ""
		
		frm출력.fpS.Cells(i, 0, i, 9).Formula = Nothing
	End Sub
	
	Private Sub asfa()
		Dim i As Integer = frm출력.fpS.RowCount - 1
		If i = 0 Then
			' On the first call the grid gains a row so that row 0 can hold the header labels. The
			' labels are then copied into the column header and is엑셀헤더표시 is turned off. Trace:
			' RowCount 1 becomes 2, giving i = 1 and j = 0; a later call with RowCount 3 gives i =
			' 2 and j = 1.
			frm출력.fpS.RowCount += 1
			frm출력.fpS.Cells(0, 0).Text = "의료기관코드"
			frm출력.fpS.Cells(0, 1).Text = "수진자의료보험번호"
			frm출력.fpS.Cells(0, 2).Text = "수진자주민번호"
			frm출력.fpS.Cells(0, 3).Text = "진료연월일"
			frm출력.fpS.Cells(0, 4).Text = "요양개시연월일"
			frm출력.fpS.Cells(0, 5).Text = "요양종료연월일"
			frm출력.fpS.Cells(0, 6).Text = "총총진료일수"
			For k As Integer = 0 To 6
				frm출력.fpS.ColumnHeader.Cells(0, k).Text = frm출력.fpS.Cells(0, k).Text
			Next
			frm출력.is엑셀헤더표시 = False
		End If
		i = frm출력.fpS.RowCount - 1
		Dim j As Integer = i - 1
		
		frm출력.fpS.Cells(i, 0).Value = util.drVAL(util.STRT(util.YEAR4(s전표), "", ""), True)
		' Column 1 is 1 when i계정 is 99 and 2 for any other value.
		frm출력.fpS.Cells(i, 1).Value = util.IntIF(i계정 = 99, 1, 2)
		If util.cfg숫자("", "", "") = 1 AndAlso cb이력제.SelectedIndex = 7 Then
			frm출력.fpS.Cells(i, 2).Value = arvv
		Else
			Dim parts() As String = Split(s적요, "")
			For k As Integer = 0 To parts.GetUpperBound(0)
				' The loop stops at the first part whose trimmed length is at least 8. If no part
				' qualifies, column 2 is left unset.
				If parts(k).Trim.Length >= 8 Then
					frm출력.fpS.Cells(i, 2).CellType = util_Farpoint.TxtCell
					If util.cfg숫자("", "", "") = 1 Then
						frm출력.fpS.Cells(i, 2).Value = arvv
					Else
						frm출력.fpS.Cells(i, 2).Value = parts(k).Trim
					End If
					Exit For
				End If
			Next
		End If
		frm출력.fpS.Cells(i, 3).Text = util.SUBS(CStr(arxr(j)), 1, 6).Trim
		frm출력.fpS.Cells(i, 4).Text = util.SUBS(CStr(arxr(j)), 11, 10).Trim
		' Columns 5 and 6 take asdh and d행수량 unchanged, so every row gets the same values.
		frm출력.fpS.Cells(i, 5).Value = asdh
		frm출력.fpS.Cells(i, 6).Value = d행수량
	End Sub
	
	''' <summary>
	''' Layout 4 writes fifteen columns and puts its header in row 0 as layout 3 does, so j = i - 1.
	''' </summary>
	Private Sub asfb()
		Dim i As Integer = frm출력.fpS.RowCount - 1
		If i = 0 Then
			frm출력.fpS.RowCount += 1
			frm출력.fpS.Cells(0, 0).Text = "진료년"
			frm출력.fpS.Cells(0, 1).Text = "진료"
			frm출력.fpS.Cells(0, 2).Text = "코드"
			frm출력.fpS.Cells(0, 3).Text = "금액"
			frm출력.fpS.Cells(0, 4).Text = "요양기관기호"
			frm출력.fpS.Cells(0, 5).Text = "조합코드"
			frm출력.fpS.Cells(0, 6).Text = "약속번호"
			frm출력.fpS.Cells(0, 7).Text = "진료일자"
			frm출력.fpS.Cells(0, 8).Text = "보험구분"
			frm출력.fpS.Cells(0, 9).Text = "내역"
			frm출력.fpS.Cells(0, 10).Text = "보건소코드1"
			frm출력.fpS.Cells(0, 11).Text = "창구수납금액"
			frm출력.fpS.Cells(0, 12).Text = "보건소코드2"
			frm출력.fpS.Cells(0, 13).Text = "수가금액"
			frm출력.fpS.Cells(0, 14).Text = "환자구분"
			For k As Integer = 0 To 14
				frm출력.fpS.ColumnHeader.Cells(0, k).Text = frm출력.fpS.Cells(0, k).Text
			Next
			frm출력.is엑셀헤더표시 = False
		End If
		i = frm출력.fpS.RowCount - 1
		Dim j As Integer = i - 1
		
		frm출력.fpS.Cells(i, 0).Value = util.drVAL(util.STRT(util.YEAR4(s전표), "", ""), True)
		frm출력.fpS.Cells(i, 1).Value = util.drVAL(asdv, True)
		' Column 2 is 1 for i계정 2, 4 or 23, and 2 otherwise. Column 3 is 1 when d행수량 is zero or
		' more, so d행수량 -500 gives 2 and d행수량 0 gives 1.
		frm출력.fpS.Cells(i, 2).Value = util.IntIF(i계정 = 2 Or i계정 = 4 Or i계정 = 23, 1, 2)
		frm출력.fpS.Cells(i, 3).Value = util.IntIF(d행수량 >= 0, 1, 2)
		' For i계정 19, 22 or 23, arze, arzc and arzh fill columns 4 to 6, and aryr and arxx fill
		' columns 7 and 8. Otherwise the roles swap: aryr, asdx and aryl fill columns 4 to 6, and
		' arze and arzd fill columns 7 and 8. Columns 7 and 8 are written only when the CallByName
		' result is above zero; otherwise they keep what the row already held.
		If i계정 = 23 Or i계정 = 22 Or i계정 = 19 Then
			frm출력.fpS.Cells(i, 4).Value = util.drVAL(util.STRT(CStr(arze(j)), "", ""), True)
			frm출력.fpS.Cells(i, 5).Text = CStr(arzc(j))
			frm출력.fpS.Cells(i, 6).Text = CStr(arzh(j))
			If CallByName(aryr(j), "", CallType.Get) > 0 Then
				frm출력.fpS.Cells(i, 7).Value = util.drVAL(util.STRT(CStr(aryr(j)), "", ""), True)
				frm출력.fpS.Cells(i, 8).Value = util.drVAL(CStr(arxx(j)), True)
			End If
		Else
			frm출력.fpS.Cells(i, 4).Value = util.drVAL(util.STRT(CStr(aryr(j)), "", ""), True)
			frm출력.fpS.Cells(i, 5).Text = asdx
			frm출력.fpS.Cells(i, 6).Text = CStr(aryl(j))
			If CallByName(arze(j), "", CallType.Get) > 0 Then
				frm출력.fpS.Cells(i, 7).Value = util.drVAL(util.STRT(CStr(arze(j)), "", ""), True)
				frm출력.fpS.Cells(i, 8).Value = util.drVAL(CStr(arzd(j)), True)
			End If
		End If
		If util.cfg숫자("cbo보건소코드", "0", "") = 1 AndAlso (cb이력제.SelectedIndex = 1 Or cb이력제.SelectedIndex = 6) Then
			frm출력.fpS.Cells(i, 9).Value = arvv
		Else
			' Column 9 takes the first "^"-separated part of s적요 that is at least 8 characters
			' long once trimmed; for "AB^ 12345678 ^X" that is "12345678". When Bor_jubsu참조 is 1,
			' arvv is written instead, but only if such a part exists.
			Dim parts() As String = Split(s적요, "^")
			For k As Integer = 0 To parts.GetUpperBound(0)
				If parts(k).Trim.Length >= 8 Then
					frm출력.fpS.Cells(i, 9).CellType = util_Farpoint.TxtCell
					If util.cfg숫자("Bor_jubsu참조", "0", "") = 1 Then
						frm출력.fpS.Cells(i, 9).Value = arvv
					Else
						frm출력.fpS.Cells(i, 9).Value = parts(k).Trim
					End If
					Exit For
				End If
			Next
		End If
		frm출력.fpS.Cells(i, 10).Text = util.SUBS(CStr(arxr(j)), 1, 6).Trim
		frm출력.fpS.Cells(i, 11).Text = util.SUBS(CStr(arxr(j)), 11, 10).Trim
		frm출력.fpS.Cells(i, 12).Value = asdh
		frm출력.fpS.Cells(i, 13).Value = d행수량
		' Column 14 is 1 when asae(j) is at most 1 and 2 otherwise. The comparison is late-bound
		' because Option Strict is Off.
		frm출력.fpS.Cells(i, 14).Value = util.IntIF(asae(j) <= 1, 1, 2)
		' Clears formulas over columns 0 to 14 of this row.
		frm출력.fpS.Cells(i, 0, i, 14).Formula = Nothing
	End Sub
End Class
