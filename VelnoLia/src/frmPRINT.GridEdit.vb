Option Strict Off
Option Explicit On
Partial Public Class frmPRINT
	Inherits System.Windows.Forms.Form

	Private Sub bt차트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt차트.Click
		
		Dim INI As Dr_ini
		Dim 셀정렬 As String
		Dim i As Integer
		Dim c As Integer
		
		' The chart is built only when qjm returns True.
		If Not qjm() Then Exit Sub
		
		Call F작업로그기록(Me.Text, "차트작성", False, "", 0)
		
		'MS 그레프
		Call F유틸다운로드("chart.ax", 115200, False, "", False)
		Call F유틸다운로드("chart.edt", 126976, False, "", False)
		Call F유틸다운로드("chart.oca", 143360, False, "", False)
		Call F유틸다운로드("chart.dll", 647168, False, "", False)
		
		셀정렬 = ""
		
		' Builds one letter per column for the chart's alignment setting. For example, columns
		' aligned Left, Default (with the sheet default Right) and Center give "LRR".
		For c = 0 To fpS.Columns.Count - 1
			Select Case ((fpS.Columns(c).HorizontalAlignment).ToString)
				Case "Left", "Top"
					셀정렬 = 셀정렬 & "L"
				Case "Default"
					If ((fpS.DefaultStyle.HorizontalAlignment).ToString) = "Right" Then
						셀정렬 = 셀정렬 & "R"
					Else
						셀정렬 = 셀정렬 & "L"
					End If
				Case Else
					셀정렬 = 셀정렬 & "R"
			End Select
		Next 
		
		' Alignment and title go into msgChart.ini next to the executable. The external chart
		' program is launched only after all INI keys and the XML are written.
		INI = New Dr_ini(Application.StartupPath & "\msgChart.ini")
		
		With INI
			.Write("setup", "fcellalign", 셀정렬)
			.Write("setup", "Title", Title)
		End With 
		
		config.cfgEXT_CHART = 1
		If config.cfgEXT_CHART = 1 Then
			If Not F외부차트다운로드() Then Exit Sub
			
			' All five TED keys are always written, so subtitles left from an earlier run are
			' cleared. With two subtitles, TED keys 0 and 1 get text and keys 2 to 4 get empty
			' strings.
			For i = 0 To 4
				If i <= SubTitle.Length - 1 Then
					Call INI.Write("CHART", "TED" & PSTR(i), SubTitle(i))
				Else
					Call INI.Write("CHART", "TED" & PSTR(i), "")
				End If
			Next 
			
			INI = Nothing
			
			Dim nfpSprint As FarPoint.Win.Spread.FpSpread
			Dim spd As FarPoint.Win.Spread.SheetView
			
			' Only the first header row and the raw cell values are copied into a fresh sheet.
			' Styles, cell types and column visibility are not copied, so the hidden spEXTEND
			' columns appear in Chart.xml as ordinary data.
			nfpSprint = New FarPoint.Win.Spread.FpSpread
			spd = New FarPoint.Win.Spread.SheetView
			
			spd.RowCount = fpS.RowCount
			spd.ColumnCount = fpS.ColumnCount
			
			For c = 0 To fpS.ColumnCount - 1
				spd.ColumnHeader.Cells(0, c).Value = fpS.ColumnHeader.Cells(0, c).Value
			Next 
			
			For i = 0 To fpS.RowCount - 1
				For c = 0 To fpS.ColumnCount - 1
					spd.Cells(i, c).Value = fpS.Cells(i, c).Value
				Next 
			Next 
			
			nfpSprint.Sheets.Add(spd)
			FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(nfpSprint, XDIR & "\Chart.xml", True)
			
			' The chart program is started without waiting for it, reading Chart.xml from XDIR.
			Process.Start(XDIR & "\runVB_chart.exe")
			
		End If
	End Sub
	
	
	
	''' <summary>
	''' When the fpEXTEND Sort setting is positive, the result is whatever TRA returns for the value
	''' and format. Otherwise the decimal is returned unchanged.
	''' </summary>
	Public Function f숫자소트변환(ByVal TEM As Decimal, ByVal c포맷 As String)
		If cfg숫자("fpEXTEND", "Sort", "") > 0 Then
			f숫자소트변환 = TRA(TEM, c포맷, "-", -1, -1)
		Else
			f숫자소트변환 = TEM
		End If
	End Function
	
	Public Function F항목변경값불러오기(ByVal PR_LOAD항목변경 As String, Optional ByVal p시작컬럼 As Integer = 0) As String
		
		Dim PR_ARR() As String
		Dim i As Integer
		
		' The settings key is first passed through STRT with the F63_ and F72_ arguments, so both
		' key forms read the same stored list.
		PR_LOAD항목변경 = STRT(PR_LOAD항목변경, "F63_", "F72_")
		
		Dim AL As New ArrayList
		Dim Temd As String = ""
		PR_ARR = Split(cfgRead(PR_LOAD항목변경, "", ""), "")
		' The list is padded to indices 0 to 200, and blank slots are set to empty strings below.
		' This way any spFIELD(i, 4) from 0 to 200 can be read without a range error.
		ReDim Preserve PR_ARR(200)
		' Re-dimensioning wipes earlier renames, so every call starts from all-empty headers sized
		' to spFIELD.
		ReDim spFIELD항목변경(spFIELD.GetUpperBound(0))
		
		For i = 0 To PR_ARR.Length - 1
			If PR_ARR(i) Is Nothing Then PR_ARR(i) = ""
		Next 
		
		Dim j As Integer
		' Columns before p시작컬럼 keep empty entries. Only non-empty stored names overwrite an entry.
		For i = p시작컬럼 To spFIELD.GetUpperBound(0)
			j = spFIELD(i, 4)
			If PR_ARR(j) <> "" Then
				spFIELD항목변경(i) = PR_ARR(j)
			End If
		Next 
		
	End Function
	
	Public Sub fp정의(Optional ByVal is숫자소트가능처리 As Boolean = False, Optional ByVal is컬럼제목작성 As Boolean = True)
		
		Dim N As Integer
		Dim cellN As New FarPoint.Win.Spread.CellType.NumberCellType
		Dim cellB As New FarPoint.Win.Spread.CellType.NumberCellType
		Dim cellS() As FarPoint.Win.Spread.CellType.NumberCellType
		
		
		' A positive DisplaySort setting overrides the caller and forces every formatted column to
		' plain text cells.
		If cfg숫자("fpEXTEND", "DisplaySort", "") > 0 Then is숫자소트가능처리 = False
		cellN.DecimalPlaces = 0
		cellB.DecimalPlaces = 4
		ReDim cellS(spFIELD.GetUpperBound(0))
		
		n필드수 = spFIELD.GetUpperBound(0) + 1
		
		fpS.DefaultStyle.CellType = TxtCell
		' The column count is the spFIELD rows plus the spEXTEND rows. For example, 10 field rows
		' and 3 extension rows give 9 + 2 + 2 = 13 columns, and columns 10 to 12 are hidden by the
		' loop below.
		fpS.ColumnCount = spFIELD.GetUpperBound(0) + spEXTEND.GetUpperBound(0) + 2
		fpS.RowHeader.Columns(0).Font = config.font타호마
		
		fp.SetCursor(FarPoint.Win.Spread.CursorType.DragDropArea, Cursors.No)
		
		If Me.n거래처원장거래처 Then
			fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.IBeam)
		End If
		
		For N = n필드수 To fpS.ColumnCount - 1
			fpS.Columns(N).Visible = False
		Next 
		
		For N = 0 To spFIELD.GetUpperBound(0)
			With fpS.Columns
				
				If spFIELD(N, 1) = "" Then
					.Get(N).CellType = TxtCell
					.Get(N).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
				Else
					If Not is숫자소트가능처리 Then
						.Get(N).CellType = TxtCell
					Else
						cellS(N) = New FarPoint.Win.Spread.CellType.NumberCellType
						cellS(N).MinimumValue = -99999999999999.0
						cellS(N).MaximumValue = 99999999999999.0
						
						If cfg숫자("fpEXTEND", "Minus", "") = 2 Then cellS(N).NegativeRed = True
						
						If drAT("Decimal", spFIELD(N, 1), False) > 0 Then
							cellS(N).Separator = "1234567890."
							cellS(N).ShowSeparator = True
						End If
						
						' When drAT returns a positive position, the decimal places are the
						' format's length minus that position. A format of length 8 with position
						' 5 gives 3 places.
						Dim temi As Integer = drAT("Decimal", spFIELD(N, 1), False)
						If temi > 0 Then
							cellS(N).DecimalPlaces = spFIELD(N, 1).Length - temi
						Else
							cellS(N).DecimalPlaces = 0
						End If
						
						.Get(N).CellType = cellS(N)
					End If
					
					.Get(N).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
				End If
				
				.Get(N).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
				If is컬럼제목작성 Then
					If spFIELD항목변경.Length > 0 AndAlso spFIELD항목변경(N) <> "" Then
						.Get(N).Label = spFIELD항목변경(N)
					Else
						.Get(N).Label = spFIELD(N, 0)
					End If
					
				End If
				
			End With 
		Next 
		
		Dim ccc As Integer
		For N = 0 To spEXTEND.GetUpperBound(0)
			ccc = N + spFIELD.GetUpperBound(0) + 1
			
			With fpS.Columns
				' Any other type string leaves the column on the sheet default, TxtCell.
				Select Case spEXTEND(N, 1)
					Case ""
						.Get(ccc).CellType = TxtCell
					Case "숫자0"
						.Get(ccc).CellType = cellN
					Case "숫자4"
						.Get(ccc).CellType = cellB
				End Select
				.Get(ccc).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
				
				'20101116거래처기능
				.Get(ccc).Label = Me.spEXTEND(N, 0)
			End With 
		Next 
		
	End Sub
	
	
	
	Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
		
		Select Case e.KeyCode
			' Escape closes the form in every mode, before the editing check.
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
		
		If Me.n거래처원장거래처 = 0 Then Exit Sub
		
		' ProcessKey, reported during input-method composition, drops edit mode. Return commits
		' the active column through F원장행수정.
		If e.KeyCode = Keys.ProcessKey Then
			fp.EditMode = False
		ElseIf e.KeyCode = Keys.Return Then
			' The pos lookups run on each event. The 호실 column is routed to the same F원장행수정 call as
			' 동호수. This column mapping is repeated in fp_Leave and fp_LeaveCell, so any change
			' must be made in all three places.
			Select Case Me.fpS.ActiveColumnIndex
				Case pos("거래처", True)
					Call F원장행수정("거래처")
				Case pos("담당자", True)
					Call F원장행수정("담당자")
					
				Case pos("동호수", True)
					Call F원장행수정("동호수")
				Case pos("호실", True)
					Call F원장행수정("동호수")
					
				Case pos("입점일자", True)
					Call F원장행수정("입점일자")
				Case pos("퇴점일자", True)
					Call F원장행수정("퇴점일자")
				Case pos("업종", True)
					Call F원장행수정("업종")
				Case pos("업태", True)
					Call F원장행수정("업태")
				Case pos("비고", True)
					Call F원장행수정("비고")
					
			End Select
		End If
		
	End Sub
	
	Private Sub fp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.Leave
		
		If Me.n거래처원장거래처 = 0 Then Exit Sub
		
		Select Case fpS.ActiveColumnIndex
			Case pos("거래처", True)
				Call F원장행수정("거래처")
			Case pos("담당자", True)
				Call F원장행수정("담당자")
				
			Case pos("동호수", True)
				Call F원장행수정("동호수")
			Case pos("호실", True)
				Call F원장행수정("동호수")
				
			Case pos("입점일자", True)
				Call F원장행수정("입점일자")
			Case pos("퇴점일자", True)
				Call F원장행수정("퇴점일자")
			Case pos("업종", True)
				Call F원장행수정("업종")
			Case pos("업태", True)
				Call F원장행수정("업태")
			Case pos("비고", True)
				Call F원장행수정("비고")
				
		End Select
		
	End Sub
	
	Private Sub fp_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
		
		If Me.n거래처원장거래처 = 0 Then Exit Sub
		
		Select Case e.Column
			Case pos("거래처", True)
				Call F원장행수정("거래처")
			Case pos("담당자", True)
				Call F원장행수정("담당자")
				
			Case pos("동호수", True)
				Call F원장행수정("동호수")
			Case pos("호실", True)
				Call F원장행수정("동호수")
				
			Case pos("입점일자", True)
				Call F원장행수정("입점일자")
			Case pos("퇴점일자", True)
				Call F원장행수정("퇴점일자")
			Case pos("업종", True)
				Call F원장행수정("업종")
			Case pos("업태", True)
				Call F원장행수정("업태")
			Case pos("비고", True)
				Call F원장행수정("비고")
				
		End Select
		
	End Sub
	
	Dim is셀수정됨 As Boolean
	Dim str수정전값 As String
	Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
		If Me.n거래처원장거래처 = 0 Then Exit Sub
		is셀수정됨 = True
	End Sub
	
	Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
		If Me.n거래처원장거래처 = 0 Then Exit Sub
		fp.EditMode = True
	End Sub
	
	Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
		If Me.n거래처원장거래처 = 0 Then Exit Sub
		
		Dim Rrow, Rcol As Integer
		Dim Edit As FarPoint.Win.Spread.CellType.GeneralEditor
		
		Rrow = fpS.ActiveRowIndex
		Rcol = fpS.ActiveColumnIndex
		' Saves the cell text as it was before the user types.
		str수정전값 = fpS.Cells(Rrow, Rcol).Text
		
		Edit = fp.EditingControl
		
		Edit.BackColor = Color.GreenYellow
		' The editor is tinted and its text fully selected, so typing replaces the old value.
		Edit.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.AllSelected
		
	End Sub
	
End Class
