Imports VelnoLia.util
Imports VelnoLia.config
Imports VelnoLia.konst

Partial Public Class frmPRINT
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Prepares the preview once the sheets are filled: returns False only when there is no sheet,
	''' otherwise applies layout, lock and print settings to every sheet and returns True. With
	''' go디폴트 set, stamp, width, height and font settings come from the built-in defaults instead of
	''' the saved configuration.
	''' </summary>
	Public Function F로딩초기화(Optional ByVal go디폴트 As Boolean = False) As Boolean
		Dim r As Integer
		Dim i, ch폭, sh폭, rows, columns As Integer
		Dim str제목, c도장, c환경폰트, c환경폰트명 As String
		Dim sh As FarPoint.Win.Spread.SheetView
		
		fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
		If fp.Sheets.Count = 0 Then
			MsgBox("출력할 것이 없습니다.")
			Return False
		End If
		
		' fpS always refers to the first sheet, and the edit-lock rules further down apply to it
		' only.
		fpS = fp.Sheets(0)
		
		If config.cfgFCOLOR = 0 Then
			BackColor = System.Drawing.SystemColors.Control 'COLOR_CONTROL:디폴트
			tb검색.BackColor = System.Drawing.SystemColors.Control
			u고정컬럼.BackColor = System.Drawing.SystemColors.Control
		Else
			BackColor = cfg가변창바탕색
			tb검색.BackColor = util_Farpoint.YellowSkin.CellBackColor
			u고정컬럼.BackColor = util_Farpoint.YellowSkin.CellBackColor
			util.F버튼색상처리(BackColor, New Button() {bt검색, bt검색법도움말, bt메일, bt미리보기, bt액셀출력, bt여백, bt인쇄환경, btPDF, bt즉시인쇄, bt차트, bt팩스})
		End If
		
		Fp결재.Hide()
		Fp공급자.Hide()
		' is거래처원장 is taken before the next line can zero n거래처원장거래처, so it keeps reflecting the
		' original ledger request even when the config switch turns ledger editing off.
		is거래처원장 = BooIF(n거래처원장거래처 > 0, True, False)
		If config.svED_GURMAN = 0 Then n거래처원장거래처 = 0
		
		If is견적서 Or is계산서 Or is일반멀티쉬트 Or Not is차트지원 Then
			bt차트.Enabled = False
		End If
		
		If is일반멀티쉬트 AndAlso fp.Sheets.Count = 1 Then
		End If
		
		If go디폴트 Then
			If c도장디폴트 <> "" Then
				str도장 = c도장디폴트
				' The stamp string holds pairs of 4-character numbers; 8 characters give one stamp
				' position, and a 16-character string adds a second position from characters 9–16.
				arr도장위치.Add(New Integer() {CInt(Val(SUBS(str도장, 1, 4))), CInt(Val(SUBS(str도장, 5, 4)))})
				If str도장.Length = 16 Then arr도장위치.Add(New Integer() {CInt(Val(SUBS(str도장, 9, 4))), CInt(Val(SUBS(str도장, 13, 4)))})
			End If
			str환경폭 = c환경폭디폴트
			str환경줄 = c환경줄디폴트
			str환경폰트 = c환경폰트디폴트
		Else
			' The config key is derived from the form's MeText양식여백 text via STRT, so each report
			' layout keeps its own stored stamp, width, height and font settings.
			key도장 = "cfg_" + STRT(MeText양식여백, "-", "")
			If c도장디폴트 <> "" Then
				str도장 = cfgRead(key도장, c도장디폴트, "")
				If EMPTY(str도장.Trim) Then str도장 = c도장디폴트
				arr도장위치.Add(New Integer() {CInt(Val(SUBS(str도장, 1, 4))), CInt(Val(SUBS(str도장, 5, 4)))})
				If str도장.Length = 16 Then arr도장위치.Add(New Integer() {CInt(Val(SUBS(str도장, 9, 4))), CInt(Val(SUBS(str도장, 13, 4)))})
			End If
			
			key환경폭 = "cfg_" + STRT(MeText양식여백, "-", "")
			key환경폭 = STRT(key환경폭, "인쇄환경", "")
			key환경폭 = STRT(key환경폭, "인쇄폭", "")
			key환경폭 = STRT(key환경폭, "인쇄폭보정", "")
			key환경폭 = STRT(key환경폭, "공급자", "")
			' Unlike the height and font strings, a blank saved width string is kept as read; each
			' column then falls back to width 30 below.
			str환경폭 = cfgRead(key환경폭, c환경폭디폴트, "")
			
			key환경줄 = "cfg_" + STRT(MeText양식여백, "-", "")
			key환경줄 = STRT(key환경줄, "인쇄환경", "")
			key환경줄 = STRT(key환경줄, "인쇄줄", "")
			key환경줄 = STRT(key환경줄, "인쇄줄보정", "")
			key환경줄 = STRT(key환경줄, "공급자", "")
			str환경줄 = cfgRead(key환경줄, c환경줄디폴트, "")
			If EMPTY(str환경줄.Trim) Then str환경줄 = c환경줄디폴트
			
			key환경폰트 = "cfg_" + STRT(MeText양식여백, "-", "")
			key환경폰트 = STRT(key환경폰트, "인쇄환경", "")
			key환경폰트 = STRT(key환경폰트, "인쇄폰트", "")
			key환경폰트 = STRT(key환경폰트, "공급자", "")
			str환경폰트 = cfgRead(key환경폰트, c환경폰트디폴트, "")
			If EMPTY(str환경폰트.Trim) Then str환경폰트 = c환경폰트디폴트
		End If
		
		' Quote setup runs before the window title and the font and layout string are applied.
		If is견적서 Then F공급자프린트()
		str제목 = str출력제목
		For r = 0 To SubTitle.Length - 1
			str제목 = str제목 & " * " & SubTitle(r)
		Next 
		Text = str제목
		
		' The first character of str환경폰트 picks the size menu item, and any other or missing
		' character selects 작게. The string encodes font size in characters 2–3 (default 9), font
		' style in 4, landscape in 5, centring in 6, auto-fit in 7, width sync in 8, approval box
		' in 9, font name in 21–50, two-line cells in 51 and auto row height in 52.
		Select Case SUBS(str환경폰트, 1, 1)
			Case "화"
				ctm화면과같게.Checked = True
			Case "크"
				ctm크게.Checked = True
			Case "아"
				ctm아주작게.Checked = True
			Case Else
				ctm작게.Checked = True
		End Select
		
		c환경폰트 = SUBS(str환경폰트, 2, 2)
		If c환경폰트 = "" Then c환경폰트 = "9"
		c도장 = SUBS(str환경폰트, 4, 1)
		If SUBS(str환경폰트, 5, 1) = "1" Then
			ctm가로인쇄.Checked = True
		End If
		
		If ctm가로인쇄.Checked Then
			pi인쇄정보.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
		Else
			pi인쇄정보.Orientation = FarPoint.Win.Spread.PrintOrientation.Portrait
		End If
		
		If SUBS(str환경폰트, 6, 1) = "1" Then
			ctm가운데정렬인쇄.Checked = True
		End If
		If SUBS(str환경폰트, 7, 1) = "1" Then
			ctm자동항목조정.Checked = True
		End If
		' Width sync and the approval box are on when their flag is "1" or blank, so older,
		' shorter saved strings enable them.
		If SUBS(str환경폰트, 8, 1) = "1" Or SUBS(str환경폰트, 8, 1).TrimEnd = "" Then
			ctm폭동기.Checked = True
		End If
		If SUBS(str환경폰트, 9, 1) = "1" Or SUBS(str환경폰트, 9, 1).TrimEnd = "" Then
			ctm결재.Checked = True
		End If
		
		c환경폰트명 = SUBS(str환경폰트, 21, 30).Trim
		If c환경폰트명 = "" Then c환경폰트명 = "바탕체"
		
		If SUBS(str환경폰트, 51, 1) = "1" Then
			ctm셀내용길때두줄표현.Checked = True
			F셀두줄표현()
		End If
		
		If SUBS(str환경폰트, 52, 1) = "1" Then
			ctm셀높이자동조정.Checked = True
		End If
		
		For r = 0 To fp.Sheets.Count - 1
			sh = fp.Sheets(r)
			
			sh.RowHeader.Columns(0).Font = font타호마
			
			ReDim a컬럼폭(sh.ColumnCount - 1)
			ReDim a컬럼폭원본(sh.ColumnCount - 1)
			ReDim a줄높이(sh.RowCount - 1)
			ReDim a줄높이원본(sh.RowCount - 1)
			
			' Fixed layouts keep the column widths and row heights they already have. Otherwise
			' each column reads 3 characters at offset i*3+1, so column 2 uses characters 7–9
			' ("080" gives 80), and a result of zero or less becomes 30.
			If Not is고정폭줄 Then
				For i = 0 To sh.ColumnCount - 1
					ch폭 = CInt(drVAL(SUBS(str환경폭, i * 3 + 1, 3), True))
					If ch폭 <= 0 Then ch폭 = 30
					a컬럼폭(i) = CInt(ch폭)
					a컬럼폭원본(i) = CInt(ch폭)
					sh.Columns.Get(i).Width = ch폭
				Next 
			End If
			
			If is견적서 Or is계산서 Then
				If Not is고정폭줄 Then
					For i = 0 To sh.RowCount - 1
						sh폭 = CInt(drVAL(SUBS(str환경줄, i * 3 + 1, 3), True))
						If sh폭 <= 0 Then sh폭 = 20
						a줄높이(i) = CInt(sh폭)
						a줄높이원본(i) = CInt(sh폭)
						
						' On a mini printer only rows 0–10 take the saved heights, and the last
						' row takes a configured pixel height. The rows in between keep their
						' current height.
						If is미니프린터 Then
							If i <= 10 Then
								sh.RowHeader.Rows(i).Height = sh폭
							ElseIf i = sh.RowCount - 1 Then
								sh.RowHeader.Rows(i).Height = CSng(cfg숫자("Global", "MiniPrinterLastLineHeightPixel", ""))
							End If
						Else
							sh.RowHeader.Rows(i).Height = CSng(sh폭)
						End If
					Next 
					' On sheets after the first, the rows from arr자동줄연동_을지(0) to arr자동줄연동_을지(1)
					' copy the height of row arr자동줄연동(0) on sheet 0. An index of -1 is read as row
					' 0.
					If r > 0 AndAlso arr자동줄연동.Length > 0 AndAlso arr자동줄연동_을지.Length > 0 Then
						rows = arr자동줄연동(0)
						If rows = -1 Then rows = 0
						columns = arr자동줄연동_을지(0)
						
						For i = columns To arr자동줄연동_을지(1)
							sh.RowHeader.Rows(i).Height = fp.Sheets(0).Rows(rows).Height
						Next 
					End If
				End If
			Else
				' Other reports use one height, taken from the first 3 characters of str환경줄, for
				' every row. An empty sheet skips this step because a줄높이 then has no elements.
				If a줄높이.Length > 0 Then
					sh폭 = CInt(drVAL(SUBS(str환경줄, 1, 3), True))
					If sh폭 <= 0 Then sh폭 = 20
					a줄높이(0) = CInt(sh폭)
					a줄높이원본(0) = CInt(sh폭)
					For i = 0 To sh.RowCount - 1
						sh.Rows(i).Height = sh폭
					Next 
				End If
				sh.Rows.Default.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center '세로 가운데 정렬
				sh.FrozenColumnCount = CInt(u고정컬럼.Value)
			End If
			
			If is읽기전용모드 Then
				sh.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
			Else
				sh.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
				sh.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
			End If
			
			' Every cell starts locked unless a ledger account is set. The column and cell unlocks
			' below run afterwards and override this default.
			If n거래처원장거래처 = 0 Then sh.DefaultStyle.Locked = True
			
			' Fixed layouts skip the skin and resize settings and jump to Fox.
			If is고정폭줄 Then GoTo Fox
			If Not is스킨 Then
				sh.ActiveSkin = Nothing
			Else
				If config.cfgFCOLOR = 0 Then
					sh.ActiveSkin = util_Farpoint.BlackSkin
				Else
					sh.ActiveSkin = util_Farpoint.YellowSkin
				End If
			End If
			
			' Only the first sheet lets the user resize rows and columns.
			If r = 0 Then
				sh.Rows.Default.Resizable = True
				sh.Columns.Default.Resizable = True
			Else
				sh.Rows.Default.Resizable = False
				sh.Columns.Default.Resizable = False
			End If
Fox: 
			
			sh = Nothing
		Next 
		
		' Quotes and invoices are excluded because their bottom rows must stay in place, so only
		' other reports get auto-sort on every column.
		If Not is견적서 And Not is계산서 Then
			For i = 0 To fp.Sheets.Count - 1 '견적서만 젤 뒷줄 소트 할수없다.
				sh = fp.Sheets(i)
				For r = 0 To sh.ColumnCount - 1
					sh.Columns(r).AllowAutoSort = True
				Next 
				sh = Nothing
			Next 
		End If
		
		If a직접수정가능컬럼.Length > 0 Then
			For i = 0 To a직접수정가능컬럼.Length - 1
				fpS.Columns(a직접수정가능컬럼(i)).Locked = False
			Next 
		End If
		' Each ledger row locks its first n잠금컬럼수 columns. The numeric 적요 code then decides which
		' cells stay editable on rows whose VCH_GUBUN is positive.
		If n거래처원장거래처 > 0 Then
			For r = 0 To fpS.RowCount - 1
				fpS.Cells(r, 0, r, n잠금컬럼수 - 1).Locked = True
				
				columns = CInt(fpS.Cells(r, pos("적요", True)).Value)
				If drVAL(fpS.Cells(r, pos("VCH_GUBUN", True)).Text, True) > 0 Then
					If ASCAN(New Integer() {19, 20, 22, 23, 26}, columns) > -1 Then
						fpS.Cells(r, pos("소비자가", True)).Locked = True
					Else
						fpS.Cells(r, pos("소비자가", True)).Locked = False
					End If
					' Rows with a blank resident number unlock only the identity fields that
					' already hold text. Rows that have a number unlock 사업장소재지 and 업태, and unlock
					' 종목 only when svFBANOL3 is above 1.
					If fpS.Cells(r, pos("주민번호", True)).Text.Trim = "" Then
						If fpS.Cells(r, pos("사업자번호", True)).Text.Trim <> "" Then
							fpS.Cells(r, pos("주민번호", True)).Locked = False
						End If
						
						If fpS.Cells(r, pos("사업자번호", True)).Text.Trim <> "" Then
							fpS.Cells(r, pos("사업자번호", True)).Locked = False
						End If
						
						If fpS.Cells(r, pos("상호", True)).Text.Trim <> "" Then
							fpS.Cells(r, pos("상호", True)).Locked = False
						End If
						
						If fpS.Cells(r, pos("대표자", True)).Text.Trim <> "" Then
							fpS.Cells(r, pos("대표자", True)).Locked = False
						End If
						
						If fpS.Cells(r, pos("사업장소재지", True)).Text.Trim <> "" Then
							fpS.Cells(r, pos("사업장소재지", True)).Locked = False
						End If
						
						If columns = 7 Or columns = 8 Or columns = 11 Or columns = 12 Then 'columns 7~8:수금/지급 11~12 입/출금
							fpS.Cells(r, pos("VCH_JAN", True)).Locked = False
							fpS.Cells(r, pos("VCH_JAN_SUM", True)).Locked = True
							fpS.Cells(r, pos("VCH_JAN_RATE", True)).Locked = True
							fpS.Cells(r, pos("VCH_JAN_DUEDATE", True)).Locked = True
							fpS.Cells(r, pos("VCH_JAN_YY_YEAR", True)).Locked = True
						End If
					Else
						fpS.Cells(r, pos("사업장소재지", True)).Locked = False
						fpS.Cells(r, pos("업태", True)).Locked = False
						fpS.Cells(r, pos("종목", True)).Locked = util.BooIF(config.svFBANOL3 <= 1, True, False)
					End If
				End If
			Next 
		End If
		
		ReDim arr합계행(fp.Sheets.Count)
		For r = 0 To fp.Sheets.Count - 1
			sh = fp.Sheets(r)
			arr합계행(r) = New ArrayList
			If sh.RowCount > 0 And sh.ColumnCount > 0 Then
				' A sheet's last row counts as a totals row when the first two characters of its
				' first cell match an entry of the list. Its cell texts are then saved per column
				' in arr합계행 for that sheet, and other sheets get an empty list.
				If util.StrASCAN(New String() {"계", "합", "계"}, drLEFT(sh.Cells(sh.RowCount - 1, 0).Text, 2)) > -1 Then
					For i = 0 To sh.ColumnCount - 1
						arr합계행(r).Add(sh.Cells(sh.RowCount - 1, i).Text) '<<20210616 숫자포맷 변경을 원복함 
					Next 
				End If
			End If
			sh = Nothing
		Next 
		
		n다운시작컬럼1 = CInt(cfg숫자("Global", "Polaris20_Report_Down_Start_Coulumn1", ""))
		n다운시작줄1 = CInt(cfg숫자("Global", "Polaris20_Report_Down_Start_Row1", ""))
		n다운시작컬럼2 = CInt(cfg숫자("Global", "Polaris20_Report_Down_Start_Coulumn2", ""))
		
		' The font style is the integer value of the single character at position 4 of str환경폰트,
		' cast to FontStyle.
		fp.Font = New Font(c환경폰트명, CSng(Val(c환경폰트)), CType(CInt(Val(c도장)), FontStyle), GraphicsUnit.Point)
		
		' Only multi-sheet individual printouts push this font into every cell. Other reports keep
		' their per-cell fonts.
		If is일반멀티쉬트 AndAlso p출력물명칭 = "개별출력물" Then
			For i = 0 To fp.Sheets.Count - 1
				sh = fp.Sheets(i)
				sh.Cells(0, 0, sh.RowCount - 1, sh.ColumnCount - 1).Font = fp.Font
				sh = Nothing
			Next 
		End If
		
		If cfg숫자("Global", "PrintRowHeader", "") = 1 Then ctm행번호.Checked = True
		
		If cfg숫자("Global", "PrintManualLines", "") = 1 Then ctm강제선긋기.Checked = True : ctm강제선긋기_et()
		
		pi인쇄정보.ShowRowHeaders = ctm행번호.Checked
		pi인쇄정보.ShowBorder = is외곽선 'is테두리값 之 조정 2000.01.20
		
		
		If is견적서 Or is계산서 Then
			pi인쇄정보.ShowRowHeaders = False
			If is계산서 Then pi인쇄정보.ShowColumnHeaders = False
		End If
		
		
		' All export-format items are cleared first so exactly one is checked afterwards; a
		' PrintColumnFormat value outside 1–5 selects 표준포맷.
		ctm표준포맷.Checked = False
		ctm수치포맷.Checked = False
		ctm표준포맷2_xml엑셀.Checked = False
		ctmCSV포맷.Checked = False
		ctm엑셀원본포맷.Checked = False
		ctm엑셀원본포맷헤더.Checked = False
		
		Dim n포맷 As Decimal = cfg숫자("Global", "PrintColumnFormat", "")
		If n포맷 = 1 Then
			ctm수치포맷.Checked = True
		ElseIf n포맷 = 2 Then 
			ctm표준포맷2_xml엑셀.Checked = True
		ElseIf n포맷 = 3 Then 
			ctmCSV포맷.Checked = True
		ElseIf n포맷 = 4 Then 
			ctm엑셀원본포맷.Checked = True
		ElseIf n포맷 = 5 Then 
			ctm엑셀원본포맷헤더.Checked = True
		Else
			ctm표준포맷.Checked = True
		End If
		
		If Not is그리드 Then
			For r = 0 To fp.Sheets.Count - 1
				fp.Sheets(r).VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.SystemColors.Control)
				fp.Sheets(r).HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.SystemColors.Control)
			Next 
		Else
			' The config flag is inverted: a value of 0 turns grid lines on, and the same holds
			' for PrintColumnBarGrids below.
			If cfg숫자("Global", "PrintGrids", "") = 0 Then
				ctm그리드.Checked = True
			Else
				ctm그리드.Checked = False
			End If
		End If
		
		If cfg숫자("Global", "PrintColumnBarGrids", "") = 0 Then
			ctm격줄.Checked = True
		Else
			ctm격줄.Checked = False
		End If
		If cfgRead("Polaris20_Report", "PrintStandardFormatGrideline", "") <> "1" Then
			ctm표준포맷눈금선인쇄.Checked = True
		Else
			ctm표준포맷눈금선인쇄.Checked = False
		End If
		
		' Fixed layouts turn off alternate-row shading and the approval box, overriding the values
		' read earlier.
		If is고정폭줄 Then
			ctm격줄.Checked = False
			ctm결재.Checked = False
		End If
		
		pi인쇄정보.UseMax = False '설정값에 따라 출력폭 최대를 사용할것인지 결정
		
		' Colour printing is never enabled for the mini printer.
		If cfg숫자("Global", "PrintByColor", "") = 1 AndAlso Not is미니프린터 Then
			ctm컬러.Checked = True
		End If
		
		pi인쇄정보.ShowColor = ctm컬러.Checked
		
		pi인쇄정보.PrintType = FarPoint.Win.Spread.PrintType.All
		pi인쇄정보.Preview = True
		pi인쇄정보.ZoomFactor = 1
		
		' Every sheet is given pi인쇄정보, so all the orientation, header, border and colour choices
		' made above reach each sheet.
		For i = 0 To fp.Sheets.Count - 1
			fp.Sheets(i).PrintInfo = pi인쇄정보
		Next 
		
		' The approval and supplier sheets get print settings of their own, without row headers
		' and with their own zoom factors.
		Fps결재.PrintInfo.UseMax = False
		Fps결재.PrintInfo.Preview = True
		Fps결재.PrintInfo.ShowRowHeaders = False
		Fps결재.PrintInfo.ZoomFactor = 0.67 '<<20131224 결인이 출력화면대로 안나오는 현상 수정
		FpS공급자.PrintInfo.UseMax = False
		FpS공급자.PrintInfo.Preview = True
		FpS공급자.PrintInfo.ShowRowHeaders = False
		FpS공급자.PrintInfo.ShowColumnHeaders = False
		FpS공급자.PrintInfo.ZoomFactor = 0.81 '<<20131224 결인이 출력화면대로 안나오는 현상 수정
		
		Return True
	End Function
	
End Class
