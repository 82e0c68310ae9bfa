Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class BriveLix
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Builds the printed comparison report. It queries the current year's rows, then the previous
	''' year's, into one table. It sets up a frmPRINT grid and writes three-row blocks: the grand
	''' total at row 0, an optional sum block, then one block per entry of 지점배열. In each block, rows
	''' whose 지점 is in adcl are totalled in N2 and all others in N1. Every block, including the sum
	''' block, also adds into n월합계 and n전월합계, which fill the grand total last.
	''' </summary>
	Private Sub F증감현황() '증감현황(1보)
		
		Dim YY As String
		Dim YY전 As String
		
		Dim YYYYMM As String
		Dim YYYYMM전 As String
		
		Dim YYYY As String
		Dim YYYY전 As String
		
		Dim da As System.Data.OleDb.OleDbDataAdapter
		
		Dim cn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
		
		Dim dt As New System.Data.DataTable
		
		Dim s스트링 As String
		
		Dim X As Integer
		Dim Z As Integer
		
		Dim i As Integer
		Dim j As Integer
		Dim n지점 As Integer
		
		' N1 and N2 are indexed (period, year). Period 1 matches the 8-character 년월일 prefix, 2 the
		' 5-character prefix and 3 the 2-character prefix. Year 1 is the current year and 2 the
		' previous one. Row 0 and column 0 are allocated but never used.
		Dim N1(,) As Decimal
		Dim N2(,) As Decimal
		
		' Unlike N1 and N2, these two are never reset. They keep running totals over every block
		' written, and the grand-total rows are written from them.
		Dim n전월합계(,) As Decimal
		Dim n월합계(,) As Decimal
		
		PBar1.Maximum = 3
		진행단계 = 0
		
		If rd증감현황_닛세이.Checked Then
			작업제목표시("")
			' Blanks the header captions and column labels 3, 6 and 10 on myFp증감_Sheet1 before
			' that sheet's properties are copied onto the print grid further down.
			myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = ""
			myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = ""
			myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = ""
			myFp증감_Sheet1.Columns.Get(3).Label = ""
			myFp증감_Sheet1.Columns.Get(6).Label = ""
			myFp증감_Sheet1.Columns.Get(10).Label = ""
		Else
			작업제목표시("")
			myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = ""
			myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = ""
			myFp증감_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = ""
			myFp증감_Sheet1.Columns.Get(3).Label = ""
			myFp증감_Sheet1.Columns.Get(6).Label = ""
			myFp증감_Sheet1.Columns.Get(10).Label = ""
		End If
		
		진행단계 = 1
		
		' Keys for the year test: the 2-character prefix of 년월일 is compared with YY for the
		' current year (adcv) and with YY전 for adcv - 1.
		YY = util.cYY(adcv)
		YY전 = util.cYY(adcv - 1)
		
		' The month key joins the year from util.cYY with part of adct. The same adct part is used
		' for both years, so the month compared is the same one in each year.
		YYYYMM = util.cYY(adcv) & util.SUBS(adct, 3, 3)
		YYYYMM전 = util.cYY(adcv - 1) & util.SUBS(adct, 3, 3)
		
		'전체
		YYYY = util.cYY(adcv) & util.SUBS(adct, 3, 10000000)
		YYYY전 = util.cYY(adcv - 1) & util.SUBS(adct, 3, 10000000)
		
		'----------------------------------------------------------------
		s스트링 = "" & util.cYY(adcv) & "" & adct & ""
		
		' Fill opens and closes the connection itself, so cn need not be open here. If the table
		' is empty, the method stops before any print form is created.
		da = New System.Data.OleDb.OleDbDataAdapter(s스트링, cn)
		da.Fill(dt)
		
		If dt.Rows.Count = 0 Then
			cn.Close()
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Call 자료없음진행해제(False)
			MsgBox("자료가 없습니다.")
			Exit Sub
		End If
		
		'----------------------------------------------------------------
		s스트링 = "" & util.cYY(adcv - 1) & "" & YYYY전 & ""
		
		' This second Fill appends the previous year's rows to the same dt. From here dt holds
		' both years, and the prefix tests below decide which year slot each row adds to.
		da = New System.Data.OleDb.OleDbDataAdapter(s스트링, cn)
		da.Fill(dt)
		
		If dt.Rows.Count = 0 Then
			cn.Close()
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Call 자료없음진행해제(False)
			MsgBox("자료가 없습니다.")
			Exit Sub
		End If
		
		' The new print form is added to config.al독립폼 before it is filled, so an early exit after
		' this point would leave it registered.
		인쇄창 = New frmPRINT
		config.al독립폼.Add(New Object() {인쇄창, ""})
		
		With 인쇄창
			
			' spFIELD has one row per grid column and three entries per row: caption, number
			' format (config.xxPICGUM) and alignment. Entry 0 is the text item column.
			ReDim .spFIELD(10, 2)
			
			.spFIELD(0, 0) = "항목" : .spFIELD(0, 1) = "" : .spFIELD(0, 2) = ""
			.spFIELD(1, 0) = "총입고" : .spFIELD(1, 1) = config.xxPICGUM : .spFIELD(1, 2) = "RIGHT"
			.spFIELD(2, 0) = "출고" : .spFIELD(2, 1) = config.xxPICGUM : .spFIELD(2, 2) = "RIGHT"
			.spFIELD(3, 0) = "차액" : .spFIELD(3, 1) = config.xxPICGUM : .spFIELD(3, 2) = "RIGHT"
			.spFIELD(4, 0) = "총입고" : .spFIELD(4, 1) = config.xxPICGUM : .spFIELD(4, 2) = "RIGHT"
			.spFIELD(5, 0) = "출고차액" : .spFIELD(5, 1) = config.xxPICGUM : .spFIELD(5, 2) = "RIGHT"
			.spFIELD(6, 0) = "차액" : .spFIELD(6, 1) = config.xxPICGUM : .spFIELD(6, 2) = "RIGHT"
			.spFIELD(7, 0) = "총입고" : .spFIELD(7, 1) = config.xxPICGUM : .spFIELD(7, 2) = "RIGHT"
			.spFIELD(8, 0) = "출고차액 " : .spFIELD(8, 1) = config.xxPICGUM : .spFIELD(8, 2) = "RIGHT"
			.spFIELD(9, 0) = "차액 " : .spFIELD(9, 1) = config.xxPICGUM : .spFIELD(9, 2) = "RIGHT"
			.spFIELD(10, 0) = "구성비" : .spFIELD(10, 1) = config.xxPICGUM : .spFIELD(10, 2) = "RIGHT"
			
			ReDim .spEXTEND(-1, -1)
			
			.Text = "재고관리(1보)" : .Title = .Text
			
			.c환경폭디폴트 = "NO,XX,XX,110,90,110,80,90,110,80,90,110,90" '페이지폭 넘을경우 조절
			.c환경폰트디폴트 = "" '페이지폭 넘을경우 조절
			
			.is차트지원 = False
			.fpS.Columns(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
			' Column 0 is left-aligned and columns 2 onward are right-aligned. The TextCellType
			' below makes every cell show the formatted strings from TRG/TRA as they are, without
			' converting them.
			.fpS.Columns(2, .fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
			
			.fpS.Columns(0, .fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
			
		End With
		
		' The year captions below are written after this property copy, so they are the last
		' values set on those header cells.
		fpUTIL.fp속성복사(인쇄창.fpS, Me.myFp증감_Sheet1, False)
		
		인쇄창.SubTitle = New String() {YEAR4(adct) & "년 "}
		
		' The grid is emptied and then built only by appending blocks of three rows. Row 0 is
		' therefore always the grand-total block, even though its figures are written last.
		인쇄창.fpS.RowCount = 0
		
		N1 = New Decimal(3, 2) {}
		N2 = New Decimal(3, 2) {}
		
		n전월합계 = New Decimal(3, 2) {}
		n월합계 = New Decimal(3, 2) {}
		
		' The connection stays open through the group loop because DBUtil.GuraeReadFast reads each
		' branch name over cn.
		cn.Open()
		Try
		
		인쇄창.fpS.ColumnHeader.Cells.Get(0, 2).Text = adcv & "년 "
		인쇄창.fpS.ColumnHeader.Cells.Get(0, 5).Text = (adcv - 1) & "년 "
		
		With 인쇄창.fpS
			.RowCount += 3
			
			' X is the first row of the block just appended. The block's rows are used as X
			' (8-character match), X+1 (5-character match) and X+2 (2-character match).
			X = 인쇄창.fpS.RowCount - 3
			
			인쇄창.fpS.Cells.Get(X, 0).RowSpan = 3
			인쇄창.fpS.Cells.Get(X, 0).Text = "총계"
			인쇄창.fpS.Cells.Get(X, 1).Text = "INPUT"
			인쇄창.fpS.Cells.Get(X + 1, 1).Text = "OUTPUT"
			인쇄창.fpS.Cells.Get(X + 2, 1).Text = "Σ"
			
			인쇄창.fpS.Cells.Get(X, 0, X, 0).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
			
			인쇄창.fpS.Cells.Get(X + 2, 0, X + 2, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
			
		End With
		
		' The extra sum block appears only when rd증감현황_지점 is checked and rd지점 is not. Its totals
		' come from the rows left by the RowFilter below.
		If rd증감현황_지점.Checked = True And rd지점.Checked = False Then
			With 인쇄창.fpS
				
				인쇄창.fpS.RowCount += 3
				X = 인쇄창.fpS.RowCount - 3
				
				인쇄창.fpS.Cells.Get(X, 0).RowSpan = 3
				인쇄창.fpS.Cells.Get(X, 0).Text = "합계"
				인쇄창.fpS.Cells.Get(X, 1).Text = "INPUT"
				인쇄창.fpS.Cells.Get(X + 1, 1).Text = "OUTPUT"
				인쇄창.fpS.Cells.Get(X + 2, 1).Text = "Σ"
				
				
				dt.DefaultView.RowFilter = "지점<>''"
				For i = 0 To dt.DefaultView.Count - 1
					With dt.DefaultView.Item(i)
						' A null 지점 becomes 0 through NullToNum. Whether addt is found in adcl
						' decides whether a row goes to N2/n전월합계 or to N1/n월합계. 합계 feeds the
						' block's own figures and 총합계 feeds the grand total.
						addt = Convert.ToInt32(NullToNum(.Item("지점")))
						
						If drLEFT(.Item("년월일"), 8) = YYYY Then
							If adcl.IndexOf(addt) > -1 Then
								N2(1, 1) += .Item("합계")
								n전월합계(1, 1) += .Item("총합계")
							Else
								N1(1, 1) += .Item("합계")
								n월합계(1, 1) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 8) = YYYY전 Then
							If adcl.IndexOf(addt) > -1 Then
								N2(1, 2) += .Item("합계")
								n전월합계(1, 2) += .Item("총합계")
							Else
								N1(1, 2) += .Item("합계")
								n월합계(1, 2) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 5) = YYYYMM Then
							If adcl.IndexOf(addt) > -1 Then
								N2(2, 1) += .Item("합계")
								n전월합계(2, 1) += .Item("총합계")
							Else
								N1(2, 1) += .Item("합계")
								n월합계(2, 1) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 5) = YYYYMM전 Then
							If adcl.IndexOf(addt) > -1 Then
								N2(2, 2) += .Item("합계")
								n전월합계(2, 2) += .Item("총합계")
							Else
								N1(2, 2) += .Item("합계")
								n월합계(2, 2) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 2) = YY Then
							If adcl.IndexOf(addt) > -1 Then
								N2(3, 1) += .Item("합계")
								n전월합계(3, 1) += .Item("총합계")
							Else
								N1(3, 1) += .Item("합계")
								n월합계(3, 1) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 2) = YY전 Then
							If adcl.IndexOf(addt) > -1 Then
								N2(3, 2) += .Item("합계")
								n전월합계(3, 2) += .Item("총합계")
							Else
								N1(3, 2) += .Item("합계")
								n월합계(3, 2) += .Item("총합계")
							End If
							
						End If
						
					End With
					
				Next
				
				
				' Column layout: 2 is N1 for the current year, 3 is N2, 4 is their sum. Columns 5
				' to 7 repeat this for the previous year, and 8 is current sum minus previous sum.
				' Example: N1 = 100 and N2 = 50 now, against 90 and 40 before, gives 150, 130 and
				' a difference of 20.
				인쇄창.fpS.Cells.Get(X, 2).Text = TRG(N1(1, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 3).Text = TRG(N2(1, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 4).Text = TRG(N1(1, 1) + N2(1, 1), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X, 5).Text = TRG(N1(1, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 6).Text = TRG(N2(1, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 7).Text = TRG(N1(1, 2) + N2(1, 2), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X, 8).Text = TRG(N1(1, 1) + N2(1, 1) - (N1(1, 2) + N2(1, 2)), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X + 1, 2).Text = TRG(N1(2, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 3).Text = TRG(N2(2, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 4).Text = TRG(N1(2, 1) + N2(2, 1), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X + 1, 5).Text = TRG(N1(2, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 6).Text = TRG(N2(2, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 7).Text = TRG(N1(2, 2) + N2(2, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 8).Text = TRG((N1(2, 1) + N2(2, 1)) - (N1(2, 2) + N2(2, 2)), config.xxPICGUM, 0)
				
				' Change ratio as a percentage of the previous year, written only when that
				' divisor is non-zero. Example: 120 now against 100 before gives (120 - 100) / 100
				' × 100 = 20. The 8-character row (X) never gets ratio columns.
				If Not N1(2, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 1, 9).Text = TRA((((N1(2, 1) - N1(2, 2)) / N1(2, 2)) * 100), "△", "▲", -1, -1)
				End If
				
				If Not N2(2, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 1, 10).Text = TRA((((N2(2, 1) - N2(2, 2)) / N2(2, 2)) * 100), "△", "▲", -1, -1)
				End If
				
				' Column 11 divides column 8 by column 7, parsing back the text TRG just wrote, so
				' it depends on the formatting. Example: a difference of 30 over a previous total
				' of 150 gives 20. If column 7 reads as zero, the cell stays blank.
				If Not drVAL(인쇄창.fpS.Cells.Get(X + 1, 7).Text, True) = 0 Then
					인쇄창.fpS.Cells.Get(X + 1, 11).Text = TRA((drVAL(인쇄창.fpS.Cells.Get(X + 1, 8).Text, True) / drVAL(인쇄창.fpS.Cells.Get(X + 1, 7).Text, True)) * 100, "△", "▲", -1, -1)
				End If
				
				인쇄창.fpS.Cells.Get(X + 2, 2).Text = TRG(N1(3, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 3).Text = TRG(N2(3, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 4).Text = TRG(N1(3, 1) + N2(3, 1), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X + 2, 5).Text = TRG(N1(3, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 6).Text = TRG(N2(3, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 7).Text = TRG(N1(3, 2) + N2(3, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 8).Text = TRG((N1(3, 1) + N2(3, 1)) - (N1(3, 2) + N2(3, 2)), config.xxPICGUM, 0)
				If Not N1(3, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 2, 9).Text = TRA((((N1(3, 1) - N1(3, 2)) / N1(3, 2)) * 100), "△", "▲", -1, -1)
				End If
				If Not N2(3, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 2, 10).Text = TRA((((N2(3, 1) - N2(3, 2)) / N2(3, 2)) * 100), "△", "▲", -1, -1)
				End If
				
				If Not drVAL(인쇄창.fpS.Cells.Get(X + 2, 7).Text, True) = 0 Then
					인쇄창.fpS.Cells.Get(X + 2, 11).Text = TRA((drVAL(인쇄창.fpS.Cells.Get(X + 2, 8).Text, True) / drVAL(인쇄창.fpS.Cells.Get(X + 2, 7).Text, True)) * 100, "△", "▲", -1, -1)
				End If
				인쇄창.fpS.Cells.Get(X, 0, X, 0).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
				
				인쇄창.fpS.Cells.Get(X + 2, 0, X + 2, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
				
				
			End With
		End If
		
		
		' One block per element of 지점배열, in order. j runs from 1, so elements are read at j - 1.
		' An empty 지점배열 adds no group blocks. In code-group mode, addp must be at least as long as
		' 지점배열.
		For j = 1 To 지점배열.Length
			
			With 인쇄창.fpS
				
				.RowCount += 3
				X = 인쇄창.fpS.RowCount - 3
				인쇄창.fpS.Cells.Get(X, 0).RowSpan = 3
				
				If rd증감현황_지점.Checked = True Then
					n지점 = 지점배열(j - 1)
					' In branch mode, the block label is read from the database and the view is
					' narrowed to rows whose 지점 equals that number.
					인쇄창.fpS.Cells.Get(X, 0).Text = DBUtil.GuraeReadFast(cn, "지점", n지점, False, False)
					dt.DefaultView.RowFilter = "지점=" & n지점
				Else
					인쇄창.fpS.Cells.Get(X, 0).Text = addp(j - 1)
					
					' A blank addp entry gets a different filter expression from a non-blank one,
					' so blank codes have their own rule for matching 코드Ｂ.
					If addp(j - 1) = "" Then
						dt.DefaultView.RowFilter = "코드Ｂ=''" & addp(j - 1) & " or 코드Ｂ=" & addp(j - 1) & ""
					Else
						dt.DefaultView.RowFilter = "코드Ｂ=" & addp(j - 1) & "" & addp(j - 1) & ""
					End If
				End If
				
				인쇄창.fpS.Cells.Get(X, 1).Text = "INPUT"
				인쇄창.fpS.Cells.Get(X + 1, 1).Text = "OUTPUT"
				인쇄창.fpS.Cells.Get(X + 2, 1).Text = "Σ"
				
				' N1 and N2 are cleared for each block so that it shows only its own group. n월합계
				' and n전월합계 are left untouched so that they keep adding across groups.
				For i = 1 To 3 '행
					For Z = 1 To 2 '열
						
						N1(i, Z) = 0
						N2(i, Z) = 0
						
					Next
				Next
				
				For i = 0 To dt.DefaultView.Count - 1
					With dt.DefaultView.Item(i)
						' The same slotting as in the sum block, applied to the rows of this group
						' only.
						addt = Convert.ToInt32(NullToNum(.Item("지점")))
						
						
						If drLEFT(.Item("년월일"), 8) = YYYY Then
							If adcl.IndexOf(addt) > -1 Then
								N2(1, 1) += .Item("합계")
								n전월합계(1, 1) += .Item("총합계")
							Else
								N1(1, 1) += .Item("합계")
								n월합계(1, 1) += .Item("총합계")
							End If
						End If
						
						
						If drLEFT(.Item("년월일"), 8) = YYYY전 Then
							If adcl.IndexOf(addt) > -1 Then
								N2(1, 2) += .Item("합계")
								n전월합계(1, 2) += .Item("총합계")
							Else
								N1(1, 2) += .Item("합계")
								n월합계(1, 2) += .Item("총합계")
							End If
						End If
						
						If drLEFT(.Item("년월일"), 5) = YYYYMM Then
							If adcl.IndexOf(addt) > -1 Then
								N2(2, 1) += .Item("합계")
								n전월합계(2, 1) += .Item("총합계")
							Else
								N1(2, 1) += .Item("합계")
								n월합계(2, 1) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 5) = YYYYMM전 Then
							If adcl.IndexOf(addt) > -1 Then
								N2(2, 2) += .Item("합계")
								n전월합계(2, 2) += .Item("총합계")
							Else
								N1(2, 2) += .Item("합계")
								n월합계(2, 2) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 2) = YY Then
							If adcl.IndexOf(addt) > -1 Then
								N2(3, 1) += .Item("합계")
								n전월합계(3, 1) += .Item("총합계")
							Else
								N1(3, 1) += .Item("합계")
								n월합계(3, 1) += .Item("총합계")
							End If
							
						End If
						
						If drLEFT(.Item("년월일"), 2) = YY전 Then
							If adcl.IndexOf(addt) > -1 Then
								N2(3, 2) += .Item("합계")
								n전월합계(3, 2) += .Item("총합계")
							Else
								N1(3, 2) += .Item("합계")
								n월합계(3, 2) += .Item("총합계")
							End If
							
						End If
						
					End With
				Next
				' Written the same way as the sum block. Columns 2 to 8 hold the per-year figures
				' and the difference, and columns 9 to 11 hold the ratios for the month and year
				' rows.
				인쇄창.fpS.Cells.Get(X, 2).Text = TRG(N1(1, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 3).Text = TRG(N2(1, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 4).Text = TRG(N1(1, 1) + N2(1, 1), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X, 5).Text = TRG(N1(1, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 6).Text = TRG(N2(1, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X, 7).Text = TRG(N1(1, 2) + N2(1, 2), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X, 8).Text = TRG((N1(1, 1) + N2(1, 1)) - (N1(1, 2) + N2(1, 2)), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X + 1, 2).Text = TRG(N1(2, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 3).Text = TRG(N2(2, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 4).Text = TRG(N1(2, 1) + N2(2, 1), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X + 1, 5).Text = TRG(N1(2, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 6).Text = TRG(N2(2, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 7).Text = TRG(N1(2, 2) + N2(2, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 1, 8).Text = TRG((N1(2, 1) + N2(2, 1)) - (N1(2, 2) + N2(2, 2)), config.xxPICGUM, 0)
				
				
				' Each ratio is skipped when its previous-year divisor is zero, so a group with no
				' prior-year rows shows blanks there instead of a division error.
				If Not N1(2, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 1, 9).Text = TRA((((N1(2, 1) - N1(2, 2)) / N1(2, 2)) * 100), "△", "▲", -1, -1)
				End If
				
				If Not N2(2, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 1, 10).Text = TRA((((N2(2, 1) - N2(2, 2)) / N2(2, 2)) * 100), "△", "▲", -1, -1)
				End If
				
				If Not drVAL(인쇄창.fpS.Cells.Get(X + 1, 7).Text, True) = 0 Then
					인쇄창.fpS.Cells.Get(X + 1, 11).Text = TRA((drVAL(인쇄창.fpS.Cells.Get(X + 1, 8).Text, True) / drVAL(인쇄창.fpS.Cells.Get(X + 1, 7).Text, True)) * 100, "△", "▲", -1, -1)
				End If
				
				인쇄창.fpS.Cells.Get(X + 2, 2).Text = TRG(N1(3, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 3).Text = TRG(N2(3, 1), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 4).Text = TRG(N1(3, 1) + N2(3, 1), config.xxPICGUM, 0)
				
				인쇄창.fpS.Cells.Get(X + 2, 5).Text = TRG(N1(3, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 6).Text = TRG(N2(3, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 7).Text = TRG(N1(3, 2) + N2(3, 2), config.xxPICGUM, 0)
				인쇄창.fpS.Cells.Get(X + 2, 8).Text = TRG((N1(3, 1) + N2(3, 1)) - (N1(3, 2) + N2(3, 2)), config.xxPICGUM, 0)
				If Not N1(3, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 2, 9).Text = TRA((((N1(3, 1) - N1(3, 2)) / N1(3, 2)) * 100), "△", "▲", -1, -1)
				End If
				If Not N2(3, 2) = 0 Then
					인쇄창.fpS.Cells.Get(X + 2, 10).Text = TRA((((N2(3, 1) - N2(3, 2)) / N2(3, 2)) * 100), "△", "▲", -1, -1)
				End If
				
				If Not drVAL(인쇄창.fpS.Cells.Get(X + 2, 7).Text, True) = 0 Then
					인쇄창.fpS.Cells.Get(X + 2, 11).Text = TRA((drVAL(인쇄창.fpS.Cells.Get(X + 2, 8).Text, True) / drVAL(인쇄창.fpS.Cells.Get(X + 2, 7).Text, True)) * 100, "△", "▲", -1, -1)
				End If
				
				' A bottom border under the label cell and under the block's last row separates
				' this block from the next one.
				인쇄창.fpS.Cells.Get(X, 0, X, 0).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
				
				인쇄창.fpS.Cells.Get(X + 2, 0, X + 2, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, util_Farpoint.BottomBorder)
				
			End With
			
		Next
		
		' Back to row 0: the grand-total block is filled only now, because n월합계 and n전월합계 are
		' complete only after every block has added to them.
		X = 0
		
		' Same layout as the other blocks. n월합계 takes N1's columns and n전월합계 takes N2's, with
		' columns 4 and 7 as their sums and column 8 as the difference between years.
		인쇄창.fpS.Cells.Get(X, 2).Text = TRG(n월합계(1, 1), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X, 3).Text = TRG(n전월합계(1, 1), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X, 4).Text = TRG(n월합계(1, 1) + n전월합계(1, 1), config.xxPICGUM, 0)
		
		인쇄창.fpS.Cells.Get(X, 5).Text = TRG(n월합계(1, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X, 6).Text = TRG(n전월합계(1, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X, 7).Text = TRG(n월합계(1, 2) + n전월합계(1, 2), config.xxPICGUM, 0)
		
		인쇄창.fpS.Cells.Get(X, 8).Text = TRG((n월합계(1, 1) + n전월합계(1, 1)) - (n월합계(1, 2) + n전월합계(1, 2)), config.xxPICGUM, 0)
		
		인쇄창.fpS.Cells.Get(X + 1, 2).Text = TRG(n월합계(2, 1), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 1, 3).Text = TRG(n전월합계(2, 1), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 1, 4).Text = TRG(n월합계(2, 1) + n전월합계(2, 1), config.xxPICGUM, 0)
		
		인쇄창.fpS.Cells.Get(X + 1, 5).Text = TRG(n월합계(2, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 1, 6).Text = TRG(n전월합계(2, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 1, 7).Text = TRG(n월합계(2, 2) + n전월합계(2, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 1, 8).Text = TRG((n월합계(2, 1) + n전월합계(2, 1)) - (n월합계(2, 2) + n전월합계(2, 2)), config.xxPICGUM, 0)
		
		
		' The month-row ratios here are formatted through TRG with the two triangle marks, while
		' the year row below uses TRA with extra arguments, so the two rows may format
		' differently.
		If Not n월합계(2, 2) = 0 Then
			인쇄창.fpS.Cells.Get(X + 1, 9).Text = TRG((((n월합계(2, 1) - n월합계(2, 2)) / n월합계(2, 2)) * 100), "△", "▲")
		End If
		
		If Not n전월합계(2, 2) = 0 Then
			인쇄창.fpS.Cells.Get(X + 1, 10).Text = TRG((((n전월합계(2, 1) - n전월합계(2, 2)) / n전월합계(2, 2)) * 100), "△", "▲")
		End If
		
		If Not drVAL(인쇄창.fpS.Cells.Get(X + 1, 7).Text, True) = 0 Then
			인쇄창.fpS.Cells.Get(X + 1, 11).Text = TRG((drVAL(인쇄창.fpS.Cells.Get(X + 1, 8).Text, True) / drVAL(인쇄창.fpS.Cells.Get(X + 1, 7).Text, True)) * 100, "△", "▲")
		End If
		
		인쇄창.fpS.Cells.Get(X + 2, 2).Text = TRG(n월합계(3, 1), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 2, 3).Text = TRG(n전월합계(3, 1), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 2, 4).Text = TRG(n월합계(3, 1) + n전월합계(3, 1), config.xxPICGUM, 0)
		
		인쇄창.fpS.Cells.Get(X + 2, 5).Text = TRG(n월합계(3, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 2, 6).Text = TRG(n전월합계(3, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 2, 7).Text = TRG(n월합계(3, 2) + n전월합계(3, 2), config.xxPICGUM, 0)
		인쇄창.fpS.Cells.Get(X + 2, 8).Text = TRG((n월합계(3, 1) + n전월합계(3, 1)) - (n월합계(3, 2) + n전월합계(3, 2)), config.xxPICGUM, 0)
		If Not n월합계(3, 2) = 0 Then
			인쇄창.fpS.Cells.Get(X + 2, 9).Text = TRA((((n월합계(3, 1) - n월합계(3, 2)) / n월합계(3, 2)) * 100), "△", "▲", -1, -1)
		End If
		If Not n전월합계(3, 2) = 0 Then
			인쇄창.fpS.Cells.Get(X + 2, 10).Text = TRA((((n전월합계(3, 1) - n전월합계(3, 2)) / n전월합계(3, 2)) * 100), "△", "▲", -1, -1)
		End If
		
		' As in the other blocks, column 11 parses the written cells back. It stays empty when the
		' previous-year total in column 7 is zero.
		If Not drVAL(인쇄창.fpS.Cells.Get(X + 2, 7).Text, True) = 0 Then
			인쇄창.fpS.Cells.Get(X + 2, 11).Text = TRA((drVAL(인쇄창.fpS.Cells.Get(X + 2, 8).Text, True) / drVAL(인쇄창.fpS.Cells.Get(X + 2, 7).Text, True)) * 100, "△", "▲", -1, -1)
		End If
		Finally
		cn.Close()
		End Try
		
		' Only the path that reaches the end sets adcq. The two no-data exits above leave it
		' unchanged.
		adcq = True
		
	End Sub
End Class
