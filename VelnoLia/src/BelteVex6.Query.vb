Imports dznet
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model


Partial Public Class BelteVex6
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Report-kind label set by the option handler: a fixed name for sales or purchases, or the
	''' target kind plus a suffix for production-plan reports.
	''' </summary>
	Dim s생산계획 As String
	''' <summary>
	''' Target kind for plan reports, set only while 거래처, 품목 or 영업플생산 is checked; otherwise it keeps
	''' its previous value.
	''' </summary>
	Dim vrk품목코드 As String
	''' <summary>
	''' Counts rows in each of P조회's three loops; nothing shown here resets it, so it grows across
	''' repeated queries.
	''' </summary>
	Dim totcnt As Integer
	''' <summary>
	''' Set to True only at the end of a P조회 run that produced rows.
	''' </summary>
	Dim First As Boolean
	''' <summary>
	''' Labels of the measure columns; entry n becomes spread field n+6. bgoodlen is how many
	''' leading characters of a detail row's BUN are matched against these labels.
	''' </summary>
	Dim bgood() As String
	Dim bgoodlen As Integer
	''' <summary>
	''' Detail rows with SAUP, HJONG, YM, IL, BUN, SU, AMT and VAT; each one is added into one cell
	''' of a skeleton row.
	''' </summary>
	Dim gtable As DataTable
	''' <summary>
	''' Permission rows; a row's BUN is kept only when PART_FOUND accepts its HJONG and GBN.
	''' </summary>
	Dim grtable As DataTable
	''' <summary>
	''' Skeleton rows; each becomes one spread row before any figures are added.
	''' </summary>
	Dim bgtable As DataTable
	Dim pr As frmPRINT
	''' <summary>
	''' Number picture for quantity cells; amount cells use xxPICGUM instead.
	''' </summary>
	Dim s수량PIC As String

	''' <summary>
	''' Builds the report grid in pr. It defines fields, collects allowed keys, lays out skeleton
	''' rows and adds detail figures into them. It then drops rows that got nothing, optionally
	''' ranks them, hides columns and adds totals.
	''' </summary>
	Private Sub P조회()
		
		Dim sdog, scol, sdateto As Integer
		Dim sgood As String
		Dim samt1 As Decimal
		Dim samt2 As Decimal
		Dim samt3 As Decimal
		
		
		Dim GOODARR As New ArrayList
		Dim vcol As Integer
		Dim vdog As Integer
		Dim SANAMT1, SANAMT2 As Decimal
		Dim DMT1, DMT2 As Decimal
		Dim vrow As Integer
		
		pr.c환경폭디폴트 = "TN10F" & REPL("가", 30)
		pr.c환경폰트디폴트 = ASPACE("BATANG.TTF", 20) & ":열중"
		pr.spFIELD(0, 0) = "CMS120S1C"
		pr.spFIELD(1, 0) = "VER.970101"
		pr.spFIELD(2, 0) = "품목별 수량순 매출현황"
		pr.spFIELD(3, 0) = "A4STD"
		pr.spFIELD(4, 0) = "TN10F"
		pr.spFIELD(5, 0) = "FON" & REPL("가", 20)
		
		' Clears the picture and position entries of the six fixed header fields, which carry only
		' a value in slot 0.
		For vcol = 0 To 5
			For vdog = 1 To 2
				pr.spFIELD(vcol, vdog) = ""
			Next vdog
		Next vcol
		
		' Adds one field per bgood label. With three labels, the measure fields are 6, 7 and 8,
		' the total is field 9 and the other measure is field 10.
		For scol = 0 To bgood.Length - 1
			pr.spFIELD(scol + 6, 0) = bgood(scol)
			pr.spFIELD(scol + 6, 1) = StrIF(rd판매수량.Checked, s수량PIC, xxPICGUM)
			pr.spFIELD(scol + 6, 2) = "^@4200^"
		Next scol
		
		pr.spFIELD(6 + bgood.Length, 0) = "*합 계*"
		pr.spFIELD(6 + bgood.Length, 1) = StrIF(rd판매수량.Checked, s수량PIC, xxPICGUM)
		pr.spFIELD(6 + bgood.Length, 2) = "^@4400"
		' The last field always holds the measure not chosen: amount in quantity mode, quantity in
		' amount mode.
		pr.spFIELD(7 + bgood.Length, 0) = StrIF(rd판매수량.Checked, "*금 액*", "*수 량*")
		pr.spFIELD(7 + bgood.Length, 1) = xxPICGUM
		pr.spFIELD(7 + bgood.Length, 2) = "^@4800"
		
		pr.spEXTEND = New String(,) {{"총판매금액", ""}, {"VAT제외판매금액", "abcdefghij"}, {"총수량", ""}}
		pr.fp정의(True, True)
		
		
		
		' Detail rows are later kept only if their HJONG appears in this list.
		GOODARR.Clear()
		pr.fpS.RowCount = 0
		For scol = 0 To grtable.Rows.Count - 1
			With grtable.Rows(scol)
				If MainUt.PART_FOUND(.Item("HJONG"), .Item("GBN")) = True Then
					GOODARR.Add(.Item("BUN"))
				End If
			End With
		Next scol
		
		' Stops before any rows are laid out when no permission row passes.
		If GOODARR.Count = 0 Then
			Me.Cursor = Cursors.Arrow
			util.SIGN("현재 권한범위로는 해당자료를 볼수가 없습니다.", 2, , True, False, True)
			Exit Sub
		End If
		
		pr.fpS.RowCount = 0 
		' Gives one row per skeleton record; the measure cells start empty and drVAL reads them
		' back as the running sums.
		pr.fpS.RowCount = bgtable.Rows.Count
		
		For vrow = 0 To bgtable.Rows.Count - 1
			totcnt = totcnt + 1
			With bgtable.Rows(vrow)
				pr.fpS.Cells(vrow, pr.pos("라인", True)).Text = .Item("라인")
				pr.fpS.Cells(vrow, pr.pos("CODE", True)).Text = .Item("CODE")
				pr.fpS.Cells(vrow, pr.pos("NAME", True)).Text = NullToStr(.Item("NAME"))
				pr.fpS.Cells(vrow, pr.pos("BUN", True)).Text = NullToStr(.Item("BUN"))
				pr.fpS.Cells(vrow, pr.pos("BUNCODE", True)).Text = .Item("BUNCODE")
				pr.fpS.Cells(vrow, pr.pos("SAUP", True)).Text = "*"
			End With
		Next vrow
		
		
		For vrow = 0 To gtable.Rows.Count - 1
			totcnt = totcnt + 1
			With gtable.Rows(vrow)
				scol = .Item("SAUP")
				vcol = .Item("HJONG")
				sdog = .Item("YM")
				sdateto = .Item("IL")
				' SAUP 19, 22 and 23 find their row by IL in the 라인 column unless branch ranking
				' is checked; every other case finds it by YM in the 코드 column.
				If (scol = 19 Or scol = 22 Or scol = 23) And ck지점순위.Checked = False Then
					sdog = FnumSCAN(pr.fp, sdateto, pr.pos("라인", True))
				Else
					sdog = FnumSCAN(pr.fp, sdog, pr.pos("코드", True))
				End If
				' Detail rows with no matching spread row (-1) are skipped without notice.
				If sdog > -1 Then
					If GOODARR.IndexOf(vcol) > -1 Then
						sgood = .Item("BUN")
						samt1 = .Item("SU")
						samt2 = .Item("AMT")
						samt3 = .Item("VAT")
						' Picks the column by prefix. If bgoodlen is 2 and BUN is "0312", the
						' label "03" is searched for; no match skips the row.
						vdog = StrASCAN(bgood, drLEFT(sgood, bgoodlen))
						
						If vdog > -1 Then
							' Reads current cell values so that several detail rows for the same
							' row and column accumulate.
							SANAMT1 = drVAL(pr.fpS.Cells(sdog, pr.pos(bgood(vdog), True)).Text, True)
							SANAMT2 = drVAL(pr.fpS.Cells(sdog, pr.pos("수량", True)).Text, True)
							' In quantity mode SU goes into the column and the row total 수량, and
							' the PANVAT amount goes into 합계. In amount mode the PANVAT amount
							' goes into both, and SU goes into 금액.
							If rd판매수량.Checked Then
								SANAMT1 = SANAMT1 + samt1
								SANAMT2 = SANAMT2 + samt1
								DMT1 = drVAL(pr.fpS.Cells(sdog, pr.pos("합계", True)).Text, True)
								DMT1 = DMT1 + MainUt.PANVAT(samt2, samt3)
							Else
								SANAMT1 = SANAMT1 + MainUt.PANVAT(samt2, samt3)
								SANAMT2 = SANAMT2 + MainUt.PANVAT(samt2, samt3)
								DMT2 = drVAL(pr.fpS.Cells(sdog, pr.pos("금액", True)).Text, True)
								DMT2 = DMT2 + samt1
							End If
							If rd판매수량.Checked Then
								' Cells are written through f숫자소트변환 with the matching picture, so
								' the sort keys follow the shown format.
								pr.fpS.Cells(sdog, pr.pos(bgood(vdog), True)).Value = pr.f숫자소트변환(SANAMT1, s수량PIC)
								pr.fpS.Cells(sdog, pr.pos("수량", True)).Value = pr.f숫자소트변환(SANAMT2, s수량PIC)
								pr.fpS.Cells(sdog, pr.pos("합계", True)).Value = pr.f숫자소트변환(DMT1, xxPICGUM)
							Else
								pr.fpS.Cells(sdog, pr.pos(bgood(vdog), True)).Value = pr.f숫자소트변환(SANAMT1, xxPICGUM)
								pr.fpS.Cells(sdog, pr.pos("수량", True)).Value = pr.f숫자소트변환(SANAMT2, xxPICGUM)
								pr.fpS.Cells(sdog, pr.pos("금액", True)).Value = pr.f숫자소트변환(DMT2, xxPICGUM)
							End If
							' SU keeps the raw row total for ranking; emptying SAUP marks the row
							' as filled.
							pr.fpS.Cells(sdog, pr.pos("SU", True)).Value = SANAMT2
							pr.fpS.Cells(sdog, pr.pos("SAUP", True)).Text = ""
						End If
					End If
				End If
			End With
		Next vrow
		
		' Compacts in place while keeping order: scol is the last kept slot. If only rows 0 and 2
		' qualify, row 2 is copied into row 1 and the count becomes 2.
		scol = -1
		For sdog = 0 To pr.fpS.RowCount - 1
			totcnt = totcnt + 1
			If pr.fpS.Cells(sdog, pr.pos("SAUP", True)).Text = "" Then
				scol = scol + 1
				If scol <> sdog Then
					For vrow = 0 To pr.fpS.ColumnCount - 1
						pr.fpS.Cells(scol, vrow).Value = pr.fpS.Cells(sdog, vrow).Value
					Next vrow
				End If
			End If
		Next sdog
		pr.fpS.RowCount = scol + 1
		
		' When no row survives, the screen is reset with F화면(False) and the permission
		' message is shown.
		If pr.fpS.RowCount = 0 Then
			Me.Cursor = Cursors.Arrow
			F화면(False)
			util.SIGN("현재 권한범위로는 해당자료를 볼수가 없습니다.", 2, , True, False, True)
			Exit Sub
		End If
		
		If rd일별.Checked = True Then
			' ** 날짜 삭제 **
			For vcol = 6 To 5 + bgood.Length
				' In daily mode, headers from field 6 through 5+bgood.Length are cut to their last
				' two characters. This range leaves out the total field.
				pr.fpS.ColumnHeader.Cells(0, vcol).Text = drRIGHT(pr.fpS.ColumnHeader.Cells(0, vcol).Text, 2)
			Next vcol
		End If
		
		
		'**************************************************************************
		
		 '정렬
		
		'**************************************************************************
		
		If ck순위처리.Checked Then
			' Ranking sort: 수량 descending, then BUN and CODE ascending. After it, 라인 is renumbered
			' 1..n as five-wide text.
			Dim sortinfos(2) As SortInfo
			sortinfos(0) = New SortInfo(pr.pos("수량", True), False, System.Collections.Comparer.Default)
			sortinfos(1) = New SortInfo(pr.pos("BUN", True), True, System.Collections.Comparer.Default)
			sortinfos(2) = New SortInfo(pr.pos("CODE", True), True, System.Collections.Comparer.Default)
			pr.converter정렬(sortinfos)
			
			For vrow = 0 To pr.fpS.RowCount - 1
				pr.fpS.Cells(vrow, pr.pos("라인", True)).Text = drSTR(vrow + 1, 5)
			Next
		Else
			For vrow = 0 To pr.fpS.RowCount - 1
				pr.fpS.Cells(vrow, pr.pos("NAME", True)).Text = pr.fpS.Cells(vrow, pr.pos("NAME", True)).Text
			Next vrow
			' Without ranking, the raw SU column is hidden.
			pr.fpS.Columns(pr.pos("SU", True)).Visible = False
		End If
		
		' ** 조건해제 **
		If ck코드표시.Checked = False Then
			pr.fpS.Columns(pr.pos("BUNCODE", True)).Visible = False
		End If
		
		' Records every hidden column index in pr.ColVisualFalse after all hiding is done, so it
		' must stay after the steps above.
		For vcol = 0 To pr.fpS.ColumnCount - 1
			If pr.fpS.Columns(vcol).Visible = False Then
				pr.ColVisualFalse.Add(vcol)
			End If
		Next vcol
		
		' Totals are added last, after sorting and compaction have fixed the row order.
		pr.P합계표시(False, False, , 0, False, 1, False)
		First = True
	End Sub
	Private Sub tb거래처시작범위_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tb거래처시작범위.KeyUp, tb거래처끝범위.KeyUp
		' Runs after a key in either range box; the label shows only when both boxes are blank.
		If tb거래처시작범위.Text.Trim() = "" And tb거래처끝범위.Text.Trim() = "" Then
			lb전체출력.Visible = True
		Else
			lb전체출력.Visible = False
		End If
	End Sub
	
	Private Sub bt출력대분류_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt출력대분류.Click
		Call MainUt.PARTSEL(False)
	End Sub
	
	Private Sub BelteVex6_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Keys = eventArgs.KeyCode
		' Escape is marked handled before closing, so the key goes no further.
		If KeyCode = Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	
	''' <summary>
	''' Runs on CheckedChanged of the option buttons, so switching fires it twice, once for the
	''' button turning off and once for the one turning on. Each run rebuilds the title and layout
	''' from the current checks, so the last run decides.
	''' </summary>
	Private Sub BelteVex6_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rd매출.CheckedChanged, rd매입.CheckedChanged, rd생산계획.CheckedChanged, rd생산계획대비실적.CheckedChanged, rd영업플생산.CheckedChanged, rd판매금액.CheckedChanged, rd판매수량.CheckedChanged, rd거래처.CheckedChanged, rd품목.CheckedChanged, rd연별.CheckedChanged, rd월별.CheckedChanged
		
		If rd매출.Checked Then
			s생산계획 = "매출현황"
			Me.Text = "(조회)" & s생산계획 & "(일별,연별)"
		ElseIf rd매입.Checked Then 
			s생산계획 = "매입현황"
			Me.Text = "(조회)" & s생산계획 & "(일별,연별)"
		ElseIf rd생산계획.Checked Then 
			If rd거래처.Checked Then
				vrk품목코드 = "거래처"
			ElseIf rd품목.Checked Then 
				vrk품목코드 = "품목"
			ElseIf rd영업플생산.Checked Then 
				vrk품목코드 = "영업플"
			End If
			
			s생산계획 = vrk품목코드 & "별생산계획설정"
			If rd연별.Checked Then
				Me.Text = "(조회)" & vrk품목코드 & "별생산계획설정(연별)"
			Else
				Me.Text = "(조회)" & vrk품목코드 & "별생산계획설정(월별,일별)"
			End If
		ElseIf rd생산계획대비실적.Checked Then 
			If rd거래처.Checked Then
				vrk품목코드 = "거래처"
			ElseIf rd품목.Checked Then 
				vrk품목코드 = "품목"
			ElseIf rd영업플생산.Checked Then 
				vrk품목코드 = "영업플"
			End If
			
			s생산계획 = vrk품목코드
			Dim 순서사용 As String = "(순서 : 생산계획량 -> 실적량)"
			If rd판매금액.Checked Then
				순서사용 = "(순서 : 생산계획금액 -> 실적금액)"
			End If
			
			If rd영업플생산.Checked = False Then
				순서사용 = ""
			End If
			
			If rd연별.Checked Then
				Me.Text = "(조회)" & vrk품목코드 & 순서사용
			Else
				Me.Text = "(조회)" & vrk품목코드 & 순서사용
			End If
		End If
		' Plan modes relabel the axis and targets, hide the daily, range and option controls, and
		' show the price combo and 영업플생산; the other modes reverse this.
		If rd생산계획.Checked Or rd생산계획대비실적.Checked Then
			gb세로축.Text = "생산계획"
			rd품목.Text = "목표품목"
			rd거래처.Text = "목표거래처"
			rd일별.Visible = False
			tb일별제목.Visible = False
			gb거래처범위.Visible = False
			gb품목범위.Visible = False
			gb선택사항.Visible = False
			gb선택사항.Visible = False
			lb에서.Visible = False
			tb연별제목.Visible = False
			tb월별제목.Visible = False
			cb생산계획표시단가.Visible = True
			rd영업플생산.Visible = True
		Else
			gb세로축.Text = "거래처"
			rd품목.Text = "품목"
			rd거래처.Text = "거래처"
			rd일별.Visible = True
			tb일별제목.Visible = True
			gb거래처범위.Visible = True
			gb품목범위.Visible = True
			gb선택사항.Visible = True
			lb에서.Visible = True
			tb연별제목.Visible = True
			tb월별제목.Visible = True
			cb생산계획표시단가.Visible = False
			rd영업플생산.Visible = False
		End If
	End Sub

End Class
