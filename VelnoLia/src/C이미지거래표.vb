Imports System.Drawing.Printing
Imports System.IO

Public Class C이미지거래표
	''' <summary>
	''' Supplies the column positions for every grid lookup; each cell is found by name through
	''' fDB.pos.
	''' </summary>
	Public fDB As fp유틸
	Public p지점이동공급자 As String

	''' <summary>
	''' F거래인쇄 picks the output path from the first set flag, in the order 팩스출력, 일반용지인쇄, 이메일,
	''' 문자발송. If none is set, nothing is printed or previewed. The flags also choose the
	''' background image, and 일반용지인쇄 adds a second, lower copy of the statement.
	''' </summary>
	Public is입금전표, is개별환경적용, is공급자란인쇄, is도장인쇄, is일반용지인쇄, is미리보기 As Boolean
	''' <summary>
	''' When is공거래표인쇄 is set, F거래명세서인쇄 returns at once, so pages carry only the background image
	''' and the stamp.
	''' </summary>
	Public is이메일, is팩스출력, is문자발송, is공거래표인쇄 As Boolean
	Public p이메일거래처 As Integer
	Public p상호, p휴대폰, p팩스, p문서명 As String

	''' <summary>
	''' Chooses the long layout: 48 item lines instead of 15, totals and footer rows 61/63
	''' instead of 27/29, no lower copy, and the gr_to_noline_bw_48JPG backgrounds.
	''' </summary>
	Dim is거래표문자만 As Boolean
	''' <summary>
	''' Item line count for the statement being drawn, set again on every draw from is거래표문자만.
	''' </summary>
	Dim n품목줄수 As Integer

	''' <summary>
	''' One statement per row; PrintPage maps page N to row N-1.
	''' </summary>
	Dim svSheet As FarPoint.Win.Spread.SheetView

	''' <summary>
	''' pSheet holds one statement per row (page N prints row N-1).
	''' </summary>
	Public Sub New(ByVal pSheet As FarPoint.Win.Spread.SheetView)
		svSheet = pSheet
	End Sub
	''' <summary>
	''' Recreated on every F거래인쇄 call; WithEvents lets the Handles clauses below attach
	''' BeginPrint, PrintPage and EndPrint to each new instance.
	''' </summary>
	Private WithEvents PDoc As PrintDocument
	''' <summary>
	''' Created in BeginPrint and disposed in EndPrint, so they exist only while a print job
	''' runs.
	''' </summary>
	Dim PFONT1, PFONT2, PFONT3, PFONT4 As Font
	Dim rate As Single
	Dim bColor As Brush = Brushes.Black
	Dim myPen As Pen
	Dim dr거래처 As DataRow
	''' <summary>
	''' Background invoice image, replaced with a new bitmap on every page.
	''' </summary>
	Dim Gfx As Bitmap

	Dim x As Single '변환된 X좌표
	''' <summary>
	''' Row height in 1/100 inch read by F세로위치. F거래명세서인쇄 switches it from 4.14 mm to 4.3 mm
	''' before the item rows, so a row position depends on which value is current when it is
	''' computed.
	''' </summary>
	Dim y간격 As Single
	''' <summary>
	''' Page origin in 1/100 inch, set on each page: 8 mm across (about 31.5) and 20 mm down
	''' (about 78.7).
	''' </summary>
	Dim x기본 As Single
	Dim y기본 As Single
	Dim x간격 As Single
	Dim Y As Single '변환된 y좌표
	Dim x1 As Integer
	Dim svInt As Integer

	Dim FP As System.IO.StreamReader

	Dim dJF공급가, dJF세액, dJF합계 As Decimal
	''' <summary>
	''' Header and total fields for the statement being drawn, rebuilt for each page by
	''' F거래명세표값대입. A fresh table is needed because Hashtable.Add throws on a key that already
	''' exists.
	''' </summary>
	Dim 상호기록Hash As Hashtable

	''' <summary>
	''' Supplier stamp image; when it is Nothing, no stamp is drawn.
	''' </summary>
	Dim fdo As Image
	''' <summary>
	''' Built for each row in F거래명세표값대입; an empty value skips the barcode block.
	''' </summary>
	Dim barcode As String
	Dim barFont As Font
	''' <summary>
	''' A value of 1 selects the _ext backgrounds and a 300 mm name column with no numeric
	''' columns; only 0 prints the numeric item columns.
	''' </summary>
	Dim n개별환경 As Integer

#Region "거래인쇄"
	Sub F거래인쇄()
		' The stamp must be loaded before any page is drawn, because PrintPage only reads fdo.
		MainUt.F도장읽기(fdo, VatUtil.sv공급자대체("로딩", p지점이동공급자, "", False, 0))
		' The range covers every row. PrintPage stops at whichever of TotalPage or PageEnd it
		' reaches first, and a sheet with zero rows ends the job on the first call with
		' nothing drawn.
		config.PageStart = 1
		config.PageEnd = 99999
		config.TotalPage = svSheet.RowCount
		config.Page = 0

		Dim svCfgPRT As String = util.cfgRead("호환프린터", "", "").TrimEnd
		Dim PrintOK As Boolean = True

		' A new document per call, so printer names set for an earlier job do not carry over.
		PDoc = New PrintDocument
		If is팩스출력 Then
			Try
				' 팩스하나 set to 0 selects one fax driver name; any other value selects the
				' other.
				If util.cfg숫자("팩스하나", "비고", "") = 0 Then
					PDoc.PrinterSettings.PrinterName = "소프트팩스"
				Else
					PDoc.PrinterSettings.PrinterName = "듀얼팩스"
				End If

				util.cfg팩스("팩스", "프린터", "사업자", "")
				util.cfg팩스("팩스빌려오기", "발행인", "팩스", "받는사람" & p팩스)
				' Print raises BeginPrint, one PrintPage per row and then EndPrint. The fax
				' counter is updated only when Print returns without throwing.
				PDoc.Print()
				MainUt.F팩스카운트(p팩스, util.STRT("Y", "거래표", ""))

			Catch ex As Exception
				MsgBox(ex.Message, MsgBoxStyle.Critical, "팩스확인")
			End Try

		ElseIf is일반용지인쇄 Then
			' Preview hands PDoc to frmPREVIEW, which drives the page events. The configured
			' printer is used only when util.F프린터체크 accepts it.
			If is미리보기 Then
				Dim dlg As New frmPREVIEW
				If util.F프린터체크(svCfgPRT) Then
					PDoc.PrinterSettings.PrinterName = svCfgPRT
				End If
				dlg.PD = PDoc
				dlg.is중간범위인쇄 = True
				dlg.isLandScape = False
				dlg.autoCenter = False
				dlg.p문서명 = p문서명
				dlg.ShowDialog()
				dlg.Dispose()
			Else
				' For direct printing, an accepted configured printer is used. Otherwise a
				' print dialog appears only when cfgFORMDIRECT is 2, and cancelling it skips
				' printing. Any other cfgFORMDIRECT value prints to the default printer
				' without asking.
				If util.F프린터체크(svCfgPRT) Then
					PDoc.PrinterSettings.PrinterName = svCfgPRT
				Else
					Dim dlg As New PrintDialog
					dlg.Document = PDoc
					If config.cfgFORMDIRECT = 2 Then
						If dlg.ShowDialog() = DialogResult.Cancel Then
							PrintOK = False
						End If
					End If
				End If
				If PrintOK Then
					Try
						PDoc.Print()
					Catch ex As Exception
						MessageBox.Show(ex.ToString)
					End Try
				End If
			End If

		ElseIf is이메일 Then
			' E-mail goes through the preview form with the customer code; no printer name is
			' set on this path.
			Dim dlg As New frmPREVIEW
			dlg.PD = PDoc
			dlg.is중간범위인쇄 = True
			dlg.isLandScape = False
			dlg.autoCenter = False
			dlg.is이메일 = is이메일
			dlg.p이메일거래처 = p이메일거래처
			dlg.p문서명 = p문서명
			dlg.ShowDialog()
			dlg.Dispose()

		ElseIf is문자발송 Then
			' The text-message preview gets a fixed document name plus the recipient name,
			' mobile number and branch supplier.
			Dim dlg As New frmPREVIEW
			If util.F프린터체크(svCfgPRT) Then
				PDoc.PrinterSettings.PrinterName = svCfgPRT
			End If
			dlg.PD = PDoc
			dlg.is중간범위인쇄 = True
			dlg.isLandScape = False
			dlg.autoCenter = False
			dlg.is문자발송 = True
			dlg.p상호 = p상호
			dlg.p휴대폰 = p휴대폰
			dlg.p문서명 = "거래표"
			dlg.p지점이동공급자 = p지점이동공급자
			dlg.ShowDialog()
			dlg.Dispose()
		End If
	End Sub

	'거래명세표 값 대입
	Private Sub F거래명세표값대입(ByVal a행 As Integer)
		Dim Data() As String
		Dim intNo거래처코드, svQTY, intLoop As Integer
		Dim svA사용량 As Integer = 0

		' The slip number is read only to form the barcode suffix.
		svQTY = util.drVAL(svSheet.Cells(a행, fDB.pos("전표번호", True, True)).Text, True)
		intNo거래처코드 = util.drVAL(svSheet.Cells(a행, fDB.pos("거래처코드", True, True)).Text, True)
		' The barcode is the customer cell passed through util.STRT and then util.SUBS from
		' position 3, followed by a hyphen and the slip number through util.STRZERO(…, 5).
		barcode = util.SUBS(util.STRT(svSheet.Cells(a행, fDB.pos("거래처", True, True)).Text, ":", ""), 3, 10000000) & "-" & util.STRZERO(svQTY, 5)

		상호기록Hash = New Hashtable
		상호기록Hash.Add("전표일자", svSheet.Cells(a행, fDB.pos("전표일자", True, True)).Text)
		상호기록Hash.Add("거래처상호", svSheet.Cells(a행, fDB.pos("상호", True, True)).Text)
		상호기록Hash.Add("거래처번호", svSheet.Cells(a행, fDB.pos("사업자번호", True, True)).Text)

		' 부가정보 holds up to three address lines separated by |.
		Data = Split(svSheet.Cells(a행, fDB.pos("부가정보", True, True)).Text, "|", -1, CompareMethod.Binary)
		' ReDim Preserve forces exactly three slots. "A|B" becomes A, B and a Nothing, which
		' the loop turns into an empty string, while "A|B|C|D" drops D.
		ReDim Preserve Data(2)
		For intLoop = 0 To Data.Length - 1
			Data(intLoop) = util.StrIF(Data(intLoop) Is Nothing, "", Data(intLoop))
		Next

		상호기록Hash.Add("출력일자", util.DTOC4(config.x가상시계, False))
		상호기록Hash.Add("주소1", util.prtASPACE(Data(0), 55, " "))
		상호기록Hash.Add("주소2", util.prtASPACE(Data(1), 55, " "))
		상호기록Hash.Add("주소3", util.prtASPACE(Data(2), 55, " "))
		상호기록Hash.Add("비고1", "")
		상호기록Hash.Add("비고2", "")
		상호기록Hash.Add("비고3", "")

		상호기록Hash.Add("대표자", svSheet.Cells(a행, fDB.pos("대표자", True, True)).Text)

		' A substitute supplier code is looked up only for a positive customer code, and only
		' when the cfgRCOMP and VIP유료 conditions hold.
		If intNo거래처코드 > 0 And (config.svRCOMP > 0 And MainUt.VIP유료(False) = True) Then
			svA사용량 = DBUtil.GuraeRead("공급자코드", intNo거래처코드, False, False)
		End If

		' A positive code selects that supplier's name, number, representative, address and
		' business fields. Otherwise these fields come from p지점이동공급자 with code 0.
		If svA사용량 > 0 Then
			상호기록Hash.Add("공급자상호", VatUtil.sv공급자대체("상호", "", "", False, svA사용량))
			상호기록Hash.Add("공급자등록번호", VatUtil.sv공급자대체("등록번호", "", "", False, svA사용량))
			상호기록Hash.Add("공급자대표자", VatUtil.sv공급자대체("대표자", "", "", False, svA사용량))
			상호기록Hash.Add("공급자주소", VatUtil.sv공급자대체("주소", "", "", False, svA사용량))
			상호기록Hash.Add("공급자업태", VatUtil.sv공급자대체("업태", "", "", False, svA사용량))
			상호기록Hash.Add("공급자종목", VatUtil.sv공급자대체("종목", "", "", False, svA사용량))
		Else
			If True Or config.cfgFGONGGUB = 0 Or config.cfgFGONGGUB = 1 Then
				상호기록Hash.Add("공급자상호", VatUtil.sv공급자대체("상호", p지점이동공급자, "", False, 0))
				상호기록Hash.Add("공급자등록번호", VatUtil.sv공급자대체("등록번호", p지점이동공급자, "", False, 0))
				상호기록Hash.Add("공급자대표자", VatUtil.sv공급자대체("대표자", p지점이동공급자, "", False, 0))
				상호기록Hash.Add("공급자주소", VatUtil.sv공급자대체("주소", p지점이동공급자, "", False, 0))
				상호기록Hash.Add("공급자업태", VatUtil.sv공급자대체("업태", p지점이동공급자, "", False, 0))
				상호기록Hash.Add("공급자종목", VatUtil.sv공급자대체("종목", p지점이동공급자, "", False, 0))
			End If
		End If

		상호기록Hash.Add("전화번호", svSheet.Cells(a행, fDB.pos("전화번호", True, True)).Text.TrimEnd)
		상호기록Hash.Add("팩스번호", svSheet.Cells(a행, fDB.pos("팩스번호", True, True)).Text.TrimEnd)
		상호기록Hash.Add("휴대폰", svSheet.Cells(a행, fDB.pos("휴대폰", True, True)).Text.TrimEnd)
		상호기록Hash.Add("업태", svSheet.Cells(a행, fDB.pos("업태", True, True)).Text.TrimEnd)
		상호기록Hash.Add("종목", svSheet.Cells(a행, fDB.pos("종목", True, True)).Text.TrimEnd)
		상호기록Hash.Add("주소", svSheet.Cells(a행, fDB.pos("주소", True, True)).Text.TrimEnd)

		' With cfgFPJAN at 1, the three balances come from the grid, and a previous balance of
		' exactly "0" is shown blank. Otherwise the previous and current balances are blank.
		If config.cfgFPJAN = 1 Then
			If svSheet.Cells(a행, fDB.pos("전잔액", True, True)).Text = "0" Then
				상호기록Hash.Add("전잔액", "")
			Else
				상호기록Hash.Add("전잔액", svSheet.Cells(a행, fDB.pos("전잔액", True, True)).Text)
			End If
			상호기록Hash.Add("금잔액", svSheet.Cells(a행, fDB.pos("금잔액", True, True)).Text)
			상호기록Hash.Add("총잔액", svSheet.Cells(a행, fDB.pos("총잔액", True, True)).Text)
		Else
			상호기록Hash.Add("전잔액", "")
			상호기록Hash.Add("금잔액", "")
			If 상호기록Hash("비고1") = "잔액표시" Then
				상호기록Hash.Add("총잔액", svSheet.Cells(a행, fDB.pos("총잔액", True, True)).Text)
			Else
				상호기록Hash.Add("총잔액", "")
			End If
		End If

		상호기록Hash.Add("입금액", svSheet.Cells(a행, fDB.pos("입금액", True, True)).Text)

		Select Case config.cfgGPR_YONGSU
			Case 1
				상호기록Hash.Add("내용", "적요")      '항상 적요 출력
			Case 2
				상호기록Hash.Add("내용", "용수")      '항상 용수 출력
			Case 3
				상호기록Hash.Add("내용", "")      '항상 품목 출력
			Case Else
				상호기록Hash.Add("내용", svSheet.Cells(a행, fDB.pos("내용", True, True)).Text)      '항상 동일 출력
		End Select

		' cfgDANGA_PR 1 blanks the original price here. In F거래명세서인쇄 the same value hides the
		' item price columns and the totals' price and amount.
		Select Case config.cfgDANGA_PR
			Case 1
				상호기록Hash.Add("원단가", "")
			Case Else
				상호기록Hash.Add("원단가", svSheet.Cells(a행, fDB.pos("원단가", True, True)).Text)
		End Select
	End Sub

	''' <summary>
	''' Runs once per page. It advances config.Page, draws row Page-1 onto both the printer
	''' surface and a page bitmap, saves the bitmap, and decides whether another page follows.
	''' config.Page is shared state and is reset to 0 when the job ends.
	''' </summary>
	Private Sub PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDoc.PrintPage
		config.Page += 1
		If config.TotalPage = 0 Then
			config.Page = 0
			e.HasMorePages = False
			Exit Sub
		End If
		' Pages outside PageStart..PageEnd are counted but not drawn.
		If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
			'페이지 이미지를 만든다
			Dim pageBmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
			' The bitmap is sized to PageBounds, which is in 1/100 inch. It is filled white so
			' that unpainted areas do not come out black in the JPEG.
			Dim g As Graphics = Graphics.FromImage(pageBmp)
			'배경 만들기
			Dim NRectBack As New Rectangle(0, 0, e.PageBounds.Width, e.PageBounds.Height)
			g.FillRectangle(Brushes.White, NRectBack)

			Dim svRow As Integer = config.Page - 1
			' Must run before any drawing, because it refills 상호기록Hash and barcode for this
			' row.
			F거래명세표값대입(svRow)

			Dim y여백 As Single = 5

			'고정변수
			x기본 = MM변환(8)
			y기본 = MM변환(20)
			x간격 = MM변환(143)
			y간격 = MM변환(4.14)

			x1 = 15
			'레이어1개 추가
			svInt += 1

			' GetHdc locks the Graphics until ReleaseHdc, so the handle is released in Finally
			' before any drawing call.
			Dim myHdc As System.IntPtr = e.Graphics.GetHdc
			Dim myMargin As MarginInfo

			Try
				myMargin = New MarginInfo(myHdc.ToInt32)
			Finally
				e.Graphics.ReleaseHdc(myHdc)
			End Try

			' One unit becomes 1/100 inch, the unit MM변환 returns: MM변환(25.4) = 100. Both
			' surfaces get the same unit, scale and margin shift, so each drawing call lands
			' in the same place on the paper and in the bitmap.
			e.Graphics.PageUnit = GraphicsUnit.Inch
			e.Graphics.PageScale = 0.01
			e.Graphics.TranslateTransform(-myMargin.Left, -myMargin.Top)

			g.PageUnit = GraphicsUnit.Inch
			g.PageScale = 0.01
			g.TranslateTransform(-myMargin.Left, -myMargin.Top)

			' The text-only layout uses the 48 images. Otherwise plain paper uses the 15UpDown
			' image and the other outputs use the half image, with _ext variants whenever
			' n개별환경 is 1.
			If Gfx IsNot Nothing Then Gfx.Dispose()
			If is거래표문자만 Then
				If n개별환경 = 1 Then
					If is문자발송 Then
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_48JPG_ext)
						Gfx.SetResolution(150, 150)
					Else
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_48JPG_ext)
						Gfx.SetResolution(300, 300)
					End If
				Else
					If is문자발송 Then
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_48JPG)
						Gfx.SetResolution(150, 150)
					Else
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_48JPG)
						Gfx.SetResolution(300, 300)
					End If
				End If
			Else
				If n개별환경 = 1 Then
					If is일반용지인쇄 Then
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_15UpDownJPG_ext)
						Gfx.SetResolution(300, 300)
					ElseIf is팩스출력 Or is이메일 Then
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_halfJPG_ext)
						Gfx.SetResolution(300, 300)
					Else
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_halfJPG_ext)
						Gfx.SetResolution(150, 150)
					End If
				Else
					If is일반용지인쇄 Then
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_15UpDownJPG)
						Gfx.SetResolution(300, 300)
					ElseIf is팩스출력 Or is이메일 Then
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_halfJPG)
						Gfx.SetResolution(300, 300)
					Else
						Gfx = New Bitmap(My.Resources.gr_to_noline_bw_halfJPG)
						Gfx.SetResolution(150, 150)
					End If
				End If
			End If

			' DrawImage at a point sizes the image by its resolution, so this value fixes the
			' drawn size. For example, 1,275 pixels at 150 dpi span 8.5 inches, which is 850
			' units.
			Gfx.SetResolution(150, 150)

			' The background goes first so that the stamp and text land on top of it.
			e.Graphics.DrawImage(Gfx, 1, 1) 'GFX 큰이미지용
			g.DrawImage(Gfx, 1, 1) 'G 작은이미지용
			'지급처 도장찍기
			If Not (fdo Is Nothing) Then
				' The stamp box starts 74 mm across (about 291 units) and 26 mm plus 5 units
				' down. Its side length is cfgFDOJBIG in 1/100 inch.
				Dim rect As New Rectangle(MM변환(87 - 13), CInt(MM변환(26) + y여백), config.cfgFDOJBIG, config.cfgFDOJBIG)
				e.Graphics.DrawImage(fdo, rect)
				g.DrawImage(fdo, rect)

				If Not is거래표문자만 Then
					If is일반용지인쇄 Then
						' The second stamp sits F세로위치(30) + 9 lower. At 4.14 mm spacing that
						' is 78.7 + 29 × 16.3 + 9, about 560 units below the first.
						Dim rect2 As New Rectangle(MM변환(87 - 13), CInt(MM변환(26) + y여백 + F세로위치(30) + 9), config.cfgFDOJBIG, config.cfgFDOJBIG)
						e.Graphics.DrawImage(fdo, rect2)
						g.DrawImage(fdo, rect2)
					End If
				End If
			End If

			'------------------------------------------------------------------------------------------------------------
			'거래명세서 출력 시작
			F거래명세서인쇄(True, e.Graphics, svInt, svRow)
			' Each layer is drawn twice, once to the printer and once to the bitmap; the True
			' layer is the upper statement.
			F거래명세서인쇄(True, g, svInt, svRow)

			If Not is거래표문자만 Then
				If is일반용지인쇄 Then
					' Only plain paper gets the lower copy, which is shifted down by 34 rows
					' and 9 units.
					F거래명세서인쇄(False, e.Graphics, svInt, svRow)
					F거래명세서인쇄(False, g, svInt, svRow)
				End If
			End If

			' Each drawn page is saved as a JPEG named by util.STRZERO(config.Page, 3) in a
			' fixed temp folder. Saving again under the same name replaces the earlier file.
			pageBmp.Save("C:\LormeLia\temp\" & util.STRZERO(config.Page, 3) & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
			g.Dispose()
			pageBmp.Dispose()

		End If

		'마지막 거래표 인지확인
		If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
			' The reset lets the next job or preview render start at page 1. For example, with
			' 3 rows, pages 1 and 2 set HasMorePages and page 3 ends the job.
			config.Page = 0
			e.HasMorePages = False
		Else
			e.HasMorePages = True
		End If

	End Sub

	Private Sub PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PDoc.BeginPrint
		'font 지정
		PFONT1 = New Font("궁서", 12, GraphicsUnit.World) '일반 문자열 출력
		' World-unit fonts scale with the 1/100-inch page unit set in PrintPage, so a size of
		' 18 draws 0.18 inch tall.
		PFONT2 = New Font("HYPOPS_M", 18, FontStyle.Bold, GraphicsUnit.World) '큰제목
		PFONT3 = New Font("궁서", 14, FontStyle.Bold, GraphicsUnit.World) '숫자출력
		PFONT4 = New Font("HKPOPS_S", 18, GraphicsUnit.World) '품명란 폰트
	End Sub

	Private Sub PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PDoc.EndPrint
		' Runs after the last page. The fonts are disposed here and recreated by the next
		' BeginPrint.
		If File.Exists(PrtFile) Then
			File.Delete(PrtFile)
		End If
		PFONT1.Dispose()
		PFONT2.Dispose()
		PFONT3.Dispose()
		PFONT4.Dispose()
	End Sub

	'거래명세서 인쇄
	Private Sub F거래명세서인쇄(ByVal 앞뒤레이어 As Boolean, ByVal gp As Graphics, ByVal nowPage As Integer, ByVal nowRow As Integer)
		' Draws one statement copy from 상호기록Hash and grid row nowRow. With 앞뒤레이어 True it draws
		' the upper copy; with False, every row index is raised by add세로 and every y by
		' add세로2. Positions come from F세로위치, which reads y간격, so each section sets y간격 first.
		Dim str품명, str규격, str수량, str단가, str금액 As String
		Dim add세로, add세로2 As Integer

		If is공거래표인쇄 Then Exit Sub

		Dim al품목 As ArrayList
		Dim 레이어줄수 As Integer = 1

		' Reset because the item section switches to 4.3 mm. Without this, the next call would
		' lay out the header on the wider spacing.
		y간격 = MM변환(4.14)
		If Not 앞뒤레이어 Then
			add세로 = 34
			add세로2 = 9
		End If

		Dim i행, i추가 As Integer
		Dim dbl분, dblWhite As Boolean
		Dim px, py As Single
		Dim nowQTY, nowDanga, svDanga, nowAmt As Decimal
		Dim svlineCNT As Integer
		Dim barX, barY, txtX, txtY, bar높이, bar넓이 As Integer

		'--------------------------------------------------------------------------------------------------------------------
		'바코드                                                                                                             *
		'--------------------------------------------------------------------------------------------------------------------
		If Not barcode = "" Then
			' 문서바코드출력방식 at 1 or more draws the barcode with BarCodeFunctions.Print128 about
			' 1.8 rows above row 0, 40 mm wide and one row tall. Mode 2 scales it by 1.2 and
			' 1.3, so 157 units wide becomes 188, moves it to 84 mm, and puts the text 38 mm
			' further right.
			If util.cfg숫자("문서바코드출력방식", "0", "") >= 1 Then
				레이어줄수 = 0 + add세로
				px = F가로위치(0)
				py = F세로위치(레이어줄수) + add세로2
				bar넓이 = F가로위치(40)
				bar높이 = CInt(y간격)
				barX = F가로위치(1)
				barY = CInt(py - y간격 * 1.8)

				txtX = barX
				txtY = CInt(barY + bar높이 + y간격 * 0.1)
				If util.cfg숫자("문서바코드출력방식", "0", "") = 2 Then
					bar넓이 *= 1.2
					bar높이 *= 1.3
					barX = F가로위치(84)
					txtX = barX + MM변환(38)
					txtY = txtY + y간격 * 0.3
				End If
				BarCodeFunctions.Print128(barcode, gp, barX, barY, bar넓이, bar높이, False, Nothing, "Q", "alfa", "Motorsports")
				gp.DrawString(barcode, barFont, Brushes.Black, txtX, txtY)
			End If
		End If

		'------------------------------------------------------------------------------------------------------------------
		'상단주소란                                                                    *
		'------------------------------------------------------------------------------------------------------------------
		레이어줄수 = 1 + add세로
		px = F가로위치(0)
		' On the lower copy this is F세로위치(35) + 9, which is about 78.7 + 34 × 16.3 + 9 ≈ 642
		' units.
		py = F세로위치(레이어줄수) + add세로2
		왼쪽출력(gp, 상호기록Hash("출력일자").Trim, PFONT1, bColor, px, py, MM변환(195), y간격)

		레이어줄수 = 2 + add세로
		' Supplier and customer names share row 2 in the 14 mm and 91 mm columns, centred over
		' two rows' height.
		px = F가로위치(14)
		py = F세로위치(레이어줄수) + add세로2
		가운데출력(gp, 상호기록Hash("공급자상호").Trim, PFONT2, bColor, px, py, MM변환(62), y간격 * 2)

		px = F가로위치(91)
		가운데출력(gp, 상호기록Hash("거래처상호").Trim, PFONT2, bColor, px, py, MM변환(62), y간격 * 2)
		px = F가로위치(166)
		오른쪽출력(gp, 상호기록Hash("전화번호"), PFONT1, bColor, px, py, MM변환(29), y간격)

		레이어줄수 = 3 + add세로
		py = F세로위치(레이어줄수) + add세로2
		오른쪽출력(gp, 상호기록Hash("팩스번호"), PFONT1, bColor, px, py, MM변환(29), y간격)

		레이어줄수 = 4 + add세로
		px = F가로위치(14)
		py = F세로위치(레이어줄수) + add세로2
		가운데출력(gp, 상호기록Hash("공급자등록번호").Trim, PFONT1, bColor, px, py, MM변환(30), y간격 * 2)
		px = F가로위치(51)
		가운데출력(gp, 상호기록Hash("공급자대표자").Trim, PFONT1, bColor, px, py, MM변환(21), y간격 * 2)

		px = F가로위치(91)
		가운데출력(gp, 상호기록Hash("거래처번호").Trim, PFONT1, bColor, px, py, MM변환(30), y간격 * 2)
		px = F가로위치(127)
		가운데출력(gp, 상호기록Hash("대표자").Trim, PFONT1, bColor, px, py, MM변환(21), y간격 * 2)
		px = F가로위치(166)
		오른쪽출력(gp, 상호기록Hash("입금액"), PFONT1, bColor, px, py, MM변환(29), y간격)

		레이어줄수 = 5 + add세로
		py = F세로위치(레이어줄수) + add세로2
		오른쪽출력(gp, 상호기록Hash("전잔액"), PFONT1, bColor, px, py, MM변환(29), y간격)

		레이어줄수 = 6 + add세로
		px = F가로위치(14)
		py = F세로위치(레이어줄수) + add세로2
		가운데출력(gp, 상호기록Hash("공급자주소").Trim, PFONT1, bColor, px, py, MM변환(62), y간격 * 2)

		px = F가로위치(91)
		가운데출력(gp, 상호기록Hash("주소").Trim, PFONT1, bColor, px, py, MM변환(62), y간격 * 2)
		'----------------------------------------------------------------------------------------------------------------------
		레이어줄수 = 7 + add세로
		px = F가로위치(165)
		py = F세로위치(레이어줄수) + add세로2
		가운데출력(gp, 상호기록Hash("금잔액"), PFONT1, bColor, px, py, MM변환(10), y간격)

		'------------------------------------------------------------------------------------------------------------------
		'공급자-공급받는자 주소																		 *
		'------------------------------------------------------------------------------------------------------------------
		레이어줄수 = 8 + add세로
		px = F가로위치(14)
		py = F세로위치(레이어줄수) + add세로2
		가운데출력(gp, 상호기록Hash("공급자업태").Trim, PFONT1, bColor, px, py, MM변환(26), y간격 * 2)
		px = F가로위치(47)
		가운데출력(gp, 상호기록Hash("공급자종목").Trim, PFONT1, bColor, px, py, MM변환(25), y간격 * 2)
		px = F가로위치(91)
		가운데출력(gp, 상호기록Hash("업태").Trim, PFONT1, bColor, px, py, MM변환(26), y간격 * 2)
		px = F가로위치(124)
		가운데출력(gp, 상호기록Hash("종목").Trim, PFONT1, bColor, px, py, MM변환(29), y간격 * 2)
		px = F가로위치(166)
		오른쪽출력(gp, 상호기록Hash("총잔액"), PFONT3, bColor, px, py, MM변환(29), y간격 * 2)
		'------------------------------------------------------------------------------------------------------------------
		'공급받는자란                                                                    *
		'------------------------------------------------------------------------------------------------------------------
		dblWhite = False
		al품목 = New System.Collections.ArrayList

		' With cfgKSINIT at 2, the extra entries take lines from the end; for example, two
		' entries leave 13 item lines.
		n품목줄수 = util.IntIF(is거래표문자만, 48, 15)
		svlineCNT = n품목줄수

		If config.cfgKSINIT >= 1 Then
			' 상호인쇄방식 is read as three flag characters. Position 1, 2 or 3 set to "1" adds
			' cfgFCOMPB1, 2 or 3, but only when that text is neither empty nor "0".
			Dim bb = util.cfgRead("상호인쇄방식", "000", "")

			If config.cfgFCOMPB1 <> "" AndAlso config.cfgFCOMPB1 <> "0" Then
				If util.SUBS(bb, 1, 1) = "1" Then
					al품목.Add(config.cfgFCOMPB1)
				End If
			End If
			If config.cfgFCOMPB2 <> "" AndAlso config.cfgFCOMPB2 <> "0" Then
				If util.SUBS(bb, 2, 1) = "1" Then
					al품목.Add(config.cfgFCOMPB2)
				End If
			End If
			If config.cfgFCOMPB3 <> "" AndAlso config.cfgFCOMPB3 <> "0" Then
				If util.SUBS(bb, 3, 1) = "1" Then
					al품목.Add(config.cfgFCOMPB3)
				End If
			End If
			If config.cfgKSINIT = 2 Then
				svlineCNT = n품목줄수 - al품목.Count
			End If
		End If

		Dim x1item As Integer = F가로위치(0)
		Dim x2단위 As Integer = F가로위치(94)
		Dim x3수량 As Integer = F가로위치(116)
		Dim x4단가 As Integer = F가로위치(139)
		Dim x5금액 As Integer = F가로위치(171)
		' The totals caption row is 27 (61 in text-only) and the footer row is 29 (63), both
		' computed at the 4.14 mm spacing.
		Dim y1제목 As Integer = F세로위치(util.IntIF(is거래표문자만, 61, 27))
		Dim y1한줄 As Integer = F세로위치(util.IntIF(is거래표문자만, 63, 29)) + 2

		If Not 앞뒤레이어 Then
			' On the lower copy, both rows shift by add세로 rows and add세로2 units, like the
			' header.
			y1제목 = F세로위치(util.IntIF(is거래표문자만, 61, 27) + add세로) + add세로2
			y1한줄 = F세로위치(util.IntIF(is거래표문자만, 63, 29) + add세로) + add세로2 + 2
		End If

		'------------------------------------------------------------------------------------------------------------------
		'품목란 확장 헤더                                                                   *
		'------------------------------------------------------------------------------------------------------------------
		If Not (util.cfg숫자("품명출력여부", "3", "") = 0 AndAlso util.cfg숫자("품명출력여부", "4", "") >= 1) Then
			' The extension header prints at row 10 unless 품명출력여부 turns item names off.
			' Entries starting with * go through util.STRT; the rest are appended with a
			' leading space.
			If config.cfgGITEM_EXT = 1 AndAlso util.cfg숫자("거래표품목란확장_사용여부", "", "") = 1 And config.x품목란확장_헤더.Count > 0 Then
				레이어줄수 = 10 + add세로
				py = F세로위치(레이어줄수) + add세로2

				Dim add헤더 As String = ""
				add헤더 = ""
				For i행 = 0 To config.x품목란확장_헤더.Count - 1
					If util.drLEFT(config.x품목란확장_헤더(i행)(0), 1) = "*" Then
						add헤더 &= util.STRT(config.x품목란확장_헤더(i행)(0), "*", " ")
					Else
						add헤더 &= " " + config.x품목란확장_헤더(i행)(0)
					End If
				Next
				왼쪽출력(gp, add헤더, PFONT1, bColor, x1item, py + 3, MM변환(300), y간격)
			End If
		End If

		'------------------------------------------------------------------------------------------------------------------
		'품목란                                                                             *
		'------------------------------------------------------------------------------------------------------------------
		y간격 = MM변환(4.3)

		' The lower copy's item rows use a 33-row, 4-unit shift measured at the 4.3 mm
		' spacing.
		If Not 앞뒤레이어 Then
			add세로 = 33
			add세로2 = 4
		End If

		For i행 = 1 To svlineCNT
			레이어줄수 = 10 + i행 + add세로

			py = F세로위치(레이어줄수) + add세로2 - 2
			F품목줄읽기(nowRow, i행, str품명, str규격, str수량, str단가, str금액)
			If n개별환경 = 1 Then
				왼쪽출력(gp, str품명, PFONT1, bColor, x1item, py, MM변환(300), y간격)
			Else
				왼쪽출력(gp, str품명, PFONT1, bColor, x1item, py, MM변환(92), y간격)
			End If

			If n개별환경 = 0 Then
				' The values are read with the columns as they stand: nowQTY from 규격, nowDanga
				' from 수량, svDanga from 단가 and nowAmt from 금액.
				nowQTY = util.drVAL(str규격, True)
				nowDanga = util.drVAL(str수량, True)
				svDanga = util.drVAL(str단가, True)
				nowAmt = util.drVAL(str금액, True)
				오른쪽출력(gp, str규격, PFONT1, bColor, x2단위, py, MM변환(20), y간격)
				' The line amount is drawn only when it parses to a non-zero value.
				dbl분 = Not nowAmt = 0
				If util.cfg숫자("문서부가세출력방식", "BN", "") = 0 AndAlso util.cfg숫자("문서부가세출력방식", "BT", "") >= 1 Then
					오른쪽출력(gp, str금액, PFONT1, bColor, x5금액, py, MM변환(23), y간격)
				End If

				' cfgDANGA_PR 1 prints nothing past 규격, 4 skips the 수량 column, 3 recomputes
				' it, and any other value prints 수량, 단가 and 금액 as read.
				Select Case config.cfgDANGA_PR
					Case 1
					Case 3
						If str수량 = "" Then Exit Select
						' Mode 3 replaces the 수량 text with (svDanga + nowAmt) / nowQTY,
						' formatted by util.TRA. For example, 규격 4, 단가 1000 and 금액 200 give
						' 300. A zero 규격 yields 0 instead of dividing, and empty 수량 text skips
						' the line's numbers.
						If nowQTY = 0 Then
							nowDanga = 0
						Else
							nowDanga = (svDanga + nowAmt) / nowQTY
						End If
						str수량 = util.TRA(nowDanga, config.xxPICPR, "0", -1, -1)
						오른쪽출력(gp, str수량, PFONT1, bColor, x3수량, py, MM변환(21), y간격)
						오른쪽출력(gp, str단가, PFONT1, bColor, x4단가, py, MM변환(30), y간격)
						If dbl분 Then
							오른쪽출력(gp, str금액, PFONT1, bColor, x5금액, py, MM변환(23), y간격)
						End If
					Case 4
						오른쪽출력(gp, str단가, PFONT1, bColor, x4단가, py, MM변환(30), y간격)
						If dbl분 Then
							오른쪽출력(gp, str금액, PFONT1, bColor, x5금액, py, MM변환(23), y간격)
						End If
					Case Else
						오른쪽출력(gp, str수량, PFONT1, bColor, x3수량, py, MM변환(21), y간격)
						오른쪽출력(gp, str단가, PFONT1, bColor, x4단가, py, MM변환(30), y간격)
						If dbl분 Then
							오른쪽출력(gp, str금액, PFONT1, bColor, x5금액, py, MM변환(23), y간격)
						End If
				End Select
			End If

			' Only the first fully blank line gets 이하 여백; dblWhite keeps later blank lines
			' empty.
			If dblWhite = False And (str품명 & str규격 & str수량 & str단가 & str금액).Trim = "" Then
				왼쪽출력(gp, "이하 여백", PFONT1, bColor, x1item, py, MM변환(92), y간격)
				dblWhite = True
			End If
		Next

		If config.cfgKSINIT >= 1 Then
			For i추가 = 0 To al품목.Count - 1
				i행 = n품목줄수 - (al품목.Count - 1 - i추가)
				F품목줄읽기(nowRow, i행, str품명, str규격, str수량, str단가, str금액)
				If i행 > svlineCNT OrElse (str품명 & str규격 & str수량 & str단가 & str금액).Trim = "" Then
					왼쪽출력(gp, al품목(i추가), PFONT1, bColor, x1item, F세로위치(10 + i행 + add세로) + add세로2, MM변환(92), y간격)
				End If
			Next
		End If

		'------------------------------------------------------------------------------------------------------------------
		'하단 합계란                                                        *
		'------------------------------------------------------------------------------------------------------------------
		If config.cfgFWORK <> 38 Then
			' If both supply and tax totals are non-zero, the caption shows the title with
			' supply/tax. Supply alone shows the title with supply. Otherwise only the title
			' prints, right-aligned in PFONT3 at 14 mm.
			If Not util.drVAL(svSheet.Cells(nowRow, fDB.pos("공급가합계", True, True)).Text, True) = 0 And Not util.drVAL(svSheet.Cells(nowRow, fDB.pos("세액합계", True, True)).Text, True) = 0 Then
				str품명 = svSheet.Cells(nowRow, fDB.pos("합계제목", True, True)).Text & " 공급가 " & svSheet.Cells(nowRow, fDB.pos("공급가합계", True, True)).Text.Trim & "/" & svSheet.Cells(nowRow, fDB.pos("세액합계", True, True)).Text.Trim
				왼쪽출력(gp, str품명, PFONT1, bColor, x1item, y1제목, MM변환(92), y간격 * 2)
			ElseIf util.drVAL(svSheet.Cells(nowRow, fDB.pos("공급가합계", True, True)).Text.Trim, True) <> 0 Then
				str품명 = svSheet.Cells(nowRow, fDB.pos("합계제목", True, True)).Text & " 공급가 " & svSheet.Cells(nowRow, fDB.pos("공급가합계", True, True)).Text.Trim
				왼쪽출력(gp, str품명, PFONT1, bColor, x1item, y1제목, MM변환(92), y간격 * 2)
			Else
				str품명 = svSheet.Cells(nowRow, fDB.pos("합계제목", True, True)).Text
				오른쪽출력(gp, str품명, PFONT3, bColor, F가로위치(14), y1제목, MM변환(28), y간격 * 2)
			End If

			str규격 = svSheet.Cells(nowRow, fDB.pos("합계수량", True, True)).Text
			오른쪽출력(gp, str규격, PFONT3, bColor, x2단위, y1제목, MM변환(20), y간격 * 2)

			Select Case config.cfgDANGA_PR
				Case 1
				Case Else
					str단가 = svSheet.Cells(nowRow, fDB.pos("합계단가", True, True)).Text
					오른쪽출력(gp, str단가, PFONT3, bColor, x4단가, y1제목, MM변환(30), y간격 * 2)
					nowAmt = util.drVAL(svSheet.Cells(nowRow, fDB.pos("합계금액", True, True)).Text, True)
					' The total amount is drawn only when it is non-zero.
					If util.drVAL(nowAmt, True) <> 0 Then
						str금액 = svSheet.Cells(nowRow, fDB.pos("합계금액", True, True)).Text
						오른쪽출력(gp, str금액, PFONT3, bColor, x5금액, y1제목, MM변환(23), y간격 * 2)
					End If
			End Select
		End If

		' cfgPRINT_PR 3 replaces the footer text with 은행1, 은행2, 은행3 and 예금주 joined by slashes.
		If config.cfgPRINT_PR = 3 Then
			str품명 = "계좌정보: " & svSheet.Cells(nowRow, fDB.pos("은행1", True, True)).Text.Trim & "  /  " & svSheet.Cells(nowRow, fDB.pos("은행2", True, True)).Text.Trim & "  /  " & svSheet.Cells(nowRow, fDB.pos("은행3", True, True)).Text.Trim & "  /  " & svSheet.Cells(nowRow, fDB.pos("예금주", True, True)).Text.Trim
		Else
			str품명 = svSheet.Cells(nowRow, fDB.pos("하단문구", True, True)).Text
		End If
		왼쪽출력(gp, str품명, PFONT1, bColor, x1item, y1한줄, MM변환(195), y간격)

	End Sub

#End Region

#Region "거래명세서 인쇄 공용"
	' Line N reads columns 품명N to 금액N, with N formed by util.PSTR. A name of "-" blanks
	' the whole line.
	Private Sub F품목줄읽기(ByVal nowRow As Integer, ByVal i행 As Integer, ByRef str품명 As String, ByRef str규격 As String, ByRef str수량 As String, ByRef str단가 As String, ByRef str금액 As String)
		str품명 = svSheet.Cells(nowRow, fDB.pos("품명" & util.PSTR(i행), True, True)).Text
		str규격 = svSheet.Cells(nowRow, fDB.pos("규격" & util.PSTR(i행), True, True)).Text
		str수량 = svSheet.Cells(nowRow, fDB.pos("수량" & util.PSTR(i행), True, True)).Text
		str단가 = svSheet.Cells(nowRow, fDB.pos("단가" & util.PSTR(i행), True, True)).Text
		str금액 = svSheet.Cells(nowRow, fDB.pos("금액" & util.PSTR(i행), True, True)).Text
		If str품명.Trim = "-" Then
			str품명 = "" : str규격 = "" : str수량 = "" : str단가 = "" : str금액 = ""
		End If
	End Sub

	Private Function F세로위치(ByVal a As Integer) As Object
		' Gives the top of row a in 1/100 inch, with row 1 at y기본. At 4.14 mm spacing, row 3
		' is 78.7 + 2 × 16.3 ≈ 111.3.
		Return y기본 + (a - 1) * y간격
	End Function

	Private Function F가로위치(ByVal a As Integer) As Object
		' Gives the point a mm right of x기본; for example, F가로위치(14) = 31.5 + 55.1 ≈ 86.6.
		Return x기본 + MM변환(a)
	End Function

	Private Function F바이트맞춤(ByVal a As String, ByVal b As Integer) As String
		' Width is counted in ks_c_5601-1987 bytes, two per Hangul syllable. "가나" with b 6
		' gets util.SPACE(2) appended, and with b 3 it is cut by StrMidB.
		Dim c As Integer = StrLengthB(a)
		If c > b Then
			Return StrMidB(a, 0, b)
		Else
			Return a & util.SPACE(b - c)
		End If
	End Function

	'Byte번째로 자른다.
	Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
		Try
			' A length of 0 means the rest of the string from Start. A length longer than the
			' byte array falls back to the full byte count.
			length = IIf(length = 0, StrLengthB(str) - Start, length)

			Dim sbData() As Byte = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetBytes(str)
			If sbData.Length < length Then
				length = StrLengthB(str)
			End If
			Dim sTemp As String = ""

			sTemp = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetString(sbData, Start, length)

			' A cut through a two-byte character decodes to text not found in the original, so
			' the broken last character is replaced by one space. Cutting "가나" at 3 bytes
			' therefore keeps 가 followed by a space.
			If Not str.Contains(sTemp) Then
				sTemp = sTemp.Substring(0, sTemp.Length - 1) & util.SPACE(1)
			End If
			Return sTemp

		Catch ex As Exception
			' Any encoding or range error shows a message box and returns an empty string.
			MsgBox(ex.ToString, MsgBoxStyle.Critical)

			Return ""
		End Try
	End Function

	'Byte로 길이를 구한다.
	Public Function StrLengthB(ByVal str As String) As Integer
		Try
			' Hangul counts as two bytes and ASCII as one; a failure such as Nothing input
			' returns 0.
			Return System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetByteCount(str)
		Catch ex As Exception
			Return 0
		End Try
	End Function

	Private Function MM변환(ByVal a As Single) As Single
		' Converts millimetres to 1/100 inch, the page unit set in PrintPage; for example, 8
		' mm gives about 31.5.
		Return (a / 25.4) * 100
	End Function
	Private Function Inch변환(ByVal a As Single) As Single
		Return a * 100
	End Function

	Private Function MM역변환(ByVal a As Single) As Single
		' Inverse of MM변환: 100 units give 25.4 mm.
		Return a / 100 * 25.4
	End Function

	Private Function Inch역변환(ByVal a As Single) As Single
		Return a / 100
	End Function

	Private Sub 가운데출력R(ByVal gp As Graphics, ByVal s문자 As String, ByVal s폰트 As Font, ByVal s색상 As Brush, ByVal x가로 As RectangleF)
		Using drawFormat As New StringFormat()
		drawFormat.Alignment = StringAlignment.Center
		' LineAlignment Center centres the text vertically in the box, so a height of y간격 * 2
		' centres it across two rows.
		drawFormat.LineAlignment = StringAlignment.Center
		gp.DrawString(s문자, s폰트, s색상, x가로, drawFormat)
		End Using
	End Sub
	Private Sub 가운데출력(ByVal gp As Graphics, ByVal s문자 As String, ByVal s폰트 As Font, ByVal s색상 As Brush, ByVal x좌표 As Single, ByVal y좌표 As Single, ByVal w시작좌표 As Single, ByVal h시작좌표 As Single)
		Dim draw영역 As New RectangleF(x좌표, y좌표, w시작좌표, h시작좌표)
		가운데출력R(gp, s문자, s폰트, s색상, draw영역)
	End Sub
	Private Sub 오른쪽출력R(ByVal gp As Graphics, ByVal s문자 As String, ByVal s폰트 As Font, ByVal s색상 As Brush, ByVal x가로 As RectangleF)
		Using drawFormat As New StringFormat()
		' Far alignment puts the text's right edge at the box's right edge, so numbers line up
		' in their columns.
		drawFormat.Alignment = StringAlignment.Far
		drawFormat.LineAlignment = StringAlignment.Center
		gp.DrawString(s문자, s폰트, s색상, x가로, drawFormat)
		End Using
	End Sub
	Private Sub 오른쪽출력(ByVal gp As Graphics, ByVal s문자 As String, ByVal s폰트 As Font, ByVal s색상 As Brush, ByVal x좌표 As Single, ByVal y좌표 As Single, ByVal w시작좌표 As Single, ByVal h시작좌표 As Single)
		Dim draw영역 As New RectangleF(x좌표, y좌표, w시작좌표, h시작좌표)
		오른쪽출력R(gp, s문자, s폰트, s색상, draw영역)
	End Sub
	Private Sub 왼쪽출력R(ByVal gp As Graphics, ByVal s문자 As String, ByVal s폰트 As Font, ByVal s색상 As Brush, ByVal x가로 As RectangleF)
		Using drawFormat As New StringFormat()
		' Near alignment starts the text at the box's left edge; text wider than the box wraps
		' within it.
		drawFormat.Alignment = StringAlignment.Near
		drawFormat.LineAlignment = StringAlignment.Center
		gp.DrawString(s문자, s폰트, s색상, x가로, drawFormat)
		End Using
	End Sub

	Private Sub 왼쪽출력(ByVal gp As Graphics, ByVal s문자 As String, ByVal s폰트 As Font, ByVal s색상 As Brush, ByVal x좌표 As Single, ByVal y좌표 As Single, ByVal w시작좌표 As Single, ByVal h시작좌표 As Single)
		Dim draw영역 As New RectangleF(x좌표, y좌표, w시작좌표, h시작좌표)
		왼쪽출력R(gp, s문자, s폰트, s색상, draw영역)
	End Sub

	Private Sub 박스출력(ByVal gp As Graphics, ByVal dj굵기 As Pen, ByVal x좌표 As Single, ByVal y좌표 As Single, ByVal w시작좌표 As Single, ByVal h시작좌표 As Single)
		gp.DrawRectangle(myPen, CInt(x좌표), CInt(y좌표), CInt(w시작좌표), CInt(h시작좌표))
	End Sub
#End Region

End Class
