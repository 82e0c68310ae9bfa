Option Strict Off
Option Explicit On
Partial Public Class CHUNGU
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Returns False without filling anything when the saved column layout fails CHK_FORM, and
	''' False when any year's query throws. Otherwise it fills one spreadsheet row per row passing
	''' the last row filter and returns True, with the 매출금액합계…기간후입금액 totals and bzb/bzc set as side
	''' effects.
	''' </summary>
	Private Function F청구내역채우기() As Boolean
		Dim iBUNRU As Integer
		Dim FLD As String
		Dim dSUM1 As Decimal
		Dim II As Integer
		Dim iJAN, iSURYANG, iYYYY As Integer
		Dim dJANADD As Decimal
		Dim iITEMCD, iSOSEQ, UP2, SS2, MAESAJA, iPAYCODE As Integer
		Dim dGPRC, dGRPRCV, dGUMAK, dVAT As Decimal
		Dim SANAME As String
		Dim sSELECT As String
		Dim yyyy_ As Integer
		
		Dim A As Array
		' A is the table of selectable columns. Its row 0, column 0 holds the default layout
		' string. Rows 1 onward give, per column, the key at index 1 and the values copied into
		' spFIELD at indexes 2, 4 and 5.
		A = FreeFormUtil.F016_청구서견적서(16, False)
		
		Dim KeyName As String
		Dim TmpStr As String
		Dim hr As Integer
		Dim SS As Integer
		Dim UP1 As Integer
		KeyName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214708)
		
		cbf = New frmPRINT
		config.al독립폼.Add(New Object() {cbf, ""})
		
		' A(0, 0) is both the fallback passed to cfgRead and the replacement when the stored
		' string's leading two-character count reads as zero or non-numeric.
		TmpStr = util.cfgRead(KeyName, A(0, 0), "")
		If Val(util.SUBS(TmpStr, 1, 2)) = 0 Then
			TmpStr = A(0, 0)
		End If
		UP1 = Val(util.SUBS(TmpStr, 1, 2))
		' The layout is checked against A's upper bound before any spFIELD index is taken from it.
		' A failed check returns before DB연결 is opened, so no close is needed on this path.
		If FreeFormUtil.CHK_FORM(UP1, A.GetUpperBound(0), TmpStr, "") = False Then
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Return False
		End If
		
		' Gives UP1 rows by 4 columns. Row hr-1 describes sheet column hr-1, in the user's chosen
		' order.
		ReDim cbf.spFIELD(UP1 - 1, 3)
		For hr = 1 To UP1
			' Entry hr is the two characters starting at 4*hr-1: positions 3, 7 and 11 for hr = 1,
			' 2, 3. Each number is a row of A.
			SS = Val(util.SUBS(TmpStr, 4 * hr - 1, 2))
			cbf.spFIELD(hr - 1, 0) = A(SS, 1)
			If hr = 1 Then
				cbf.spFIELD(hr - 1, 1) = ""
			Else
				cbf.spFIELD(hr - 1, 1) = A(SS, 4)
			End If
			cbf.spFIELD(hr - 1, 2) = A(SS, 5)
			cbf.spFIELD(hr - 1, 3) = A(SS, 2)
		Next 
		
		With cbf
			' Three key/value pairs for the print form; the last pair's value is numeric (0), the
			' others empty strings.
			ReDim .spEXTEND(2, 1)
			.spEXTEND(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214728)
			.spEXTEND(0, 1) = ""
			.spEXTEND(1, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214746)
			.spEXTEND(1, 1) = ""
			.spEXTEND(2, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214754)
			.spEXTEND(2, 1) = 0
		End With
		
		cbf.fp정의(False, True)
		With cbf.fp.Sheets(0)
			' These defaults apply to every cell. Horizontal alignment is overridden per cell in
			' the row loop.
			.DefaultStyle.CellType = util_Farpoint.TxtCell
			.DefaultStyle.BackColor = System.Drawing.Color.Transparent
			.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
			.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		End With
		
		' One DataTable collects every year's rows, so the view below filters and sorts across all
		' years at once.
		거래내역표 = New DataTable
		DB연결.Open()
		
		' The range normally ends at the server clock's year. It extends one year when
		' config.x전체테이블 already lists that next year's table; StrASCAN returning -1 means not
		' found.
		yyyy_ = config.x서버시계.Year
		If util.StrASCAN(config.x전체테이블, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214762) & util.cYY(yyyy_ + 1)) > -1 Then
			yyyy_ = yyyy_ + 1
		End If
		
		' Each pass builds the query for one year's table from cYY(iYYYY), mCust (used twice) and
		' byq. It then appends to 거래내역표, so a range from bys = 2 years back gives three fills.
		For iYYYY = bys To yyyy_
			sSELECT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(214770) & util.cYY(iYYYY) &
				ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215236) & mCust &
				ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215526) & mCust &
				ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215558) & byq &
				ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215596)
			거래어댑터 = New OleDb.OleDbDataAdapter(sSELECT, DB연결)
			
			Try
				거래어댑터.Fill(거래내역표)
			Catch EXCEPT As Exception
				' On the first failing year the connection is closed and False returned. Rows
				' already filled for earlier years stay in 거래내역표 but are never shown.
				DB연결.Close()
				Me.Cursor = System.Windows.Forms.Cursors.Arrow
				MsgBox(EXCEPT.Message)
				Return False
			End Try
		Next iYYYY
		
		Try
		
		' The view is filtered three times below; each RowFilter replaces the previous one while
		' the sort stays fixed.
		거래내역뷰 = New DataView(거래내역표)
		거래내역뷰.RowStateFilter = DataViewRowState.CurrentRows
		거래내역뷰.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215602)
		
		매출금액합계 = 0
		매출부가세합계 = 0
		매출단가합계 = 0
		bzb = 0
		bzf = 0
		bze = 0
		기간후입금액 = 0
		bzd = 0
		
		''영업-매입외
		거래내역뷰.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215642) & byr & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215666)
		
		' Each row is routed by its code UP1, and the ElseIf order matters. Code 9 always goes to
		' bzd. Codes 11 and 8 count only when iBUNRU equals mCust, and 12 and 28 only when iITEMCD
		' does. Otherwise those rows fall through and are skipped, since the last test only
		' accepts 1, 3 and 22.
		For SS = 0 To 거래내역뷰.Count - 1
			
			UP1 = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215672))
			iBUNRU = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215684))
			iITEMCD = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215696))
			dGPRC = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215712))
			dGUMAK = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215720))
			dVAT = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215730))
			If UP1 = 9 Then
				bzd = bzd + dGUMAK
			ElseIf (UP1 = 5) Or (UP1 = 11 And mCust = iBUNRU) Or (UP1 = 8 And mCust = iBUNRU) Or (UP1 = 12 And mCust = iITEMCD) Or (UP1 = 28 And mCust = iITEMCD) Then
				' Only code 11 adds VAT. A code-11 row with 1000 and VAT 100 adds 1100 to both bze
				' and bzf; a code-5 row with 1000 adds 1000.
				If UP1 = 11 Then
					dSUM1 = dGUMAK + dVAT
				Else
					dSUM1 = dGUMAK
				End If
				bze = bze + dSUM1
				bzf = bzf + dSUM1
				
			ElseIf (UP1 = 1) Or (UP1 = 3) Or (UP1 = 22) Then
				' Codes 1, 3 and 22 feed three separate totals from the amount, price and VAT
				' columns.
				매출금액합계 = 매출금액합계 + dGUMAK
				매출단가합계 = 매출단가합계 + dGPRC
				매출부가세합계 = 매출부가세합계 + dVAT
			End If
		Next 
		
		''매입-매입외
		거래내역뷰.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215744) & byr & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215766)
		
		' Same routing as the first pass, except that code 8 is not accepted and there is no
		' 1/3/22 branch. Matches go to bzf and 기간후입금액 instead of bze, so bzf holds the sum of both
		' passes.
		For II = 0 To 거래내역뷰.Count - 1
			
			UP1 = 거래내역뷰.Item(II).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215772))
			iBUNRU = 거래내역뷰.Item(II).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215784))
			iITEMCD = 거래내역뷰.Item(II).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215796))
			dGUMAK = 거래내역뷰.Item(II).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215812))
			dVAT = 거래내역뷰.Item(II).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215822))
			If UP1 = 9 Then
				bzd = bzd + dGUMAK
			ElseIf (UP1 = 5) Or (UP1 = 11 And mCust = iBUNRU) Or (UP1 = 12 And mCust = iITEMCD) Or (UP1 = 28 And mCust = iITEMCD) Then
				If UP1 = 11 Then
					dSUM1 = dGUMAK + dVAT
				Else
					dSUM1 = dGUMAK
				End If
				bzf = bzf + dSUM1
				기간후입금액 = 기간후입금액 + dSUM1
			End If
		Next 
		
		' Both balances come from the same connection and customer. They differ in the date passed
		' (byq versus byr, the value the row filters use) and in the final flag. DB연결 must still be
		' open here.
		bzb = MainUt.CUSTJAN_DATE(DB연결, byq, -1, mCust, 0D, 0D, True)
		bzc = MainUt.CUSTJAN_DATE(DB연결, byr, -1, mCust, 0D, 0D, False)
		
		''매출수금
		거래내역뷰.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215836) & byr & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215940)
		
		' Sheet row SS mirrors view row SS. A filter matching nothing leaves zero rows and skips
		' the loop.
		cbf.fpS.RowCount = 거래내역뷰.Count
		For SS = 0 To 거래내역뷰.Count - 1
			행거래일자 = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215946))
			iSOSEQ = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215964))
			UP1 = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215974))
			iBUNRU = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215986))
			iITEMCD = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(215998))
			iSURYANG = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216014))
			dGPRC = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216034))
			dGRPRCV = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216042))
			dJANADD = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216052))
			dGUMAK = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216066))
			dVAT = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216076))
			SANAME = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216090))
			MAESAJA = 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216106))
			
			' Null is turned into 0 here, unlike the fields above, which are read by implicit
			' conversion under Option Strict Off.
			iPAYCODE = CType(util.NullToNum(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216114))), Integer)
			
			With cbf.fpS
				UP2 = SS
				' Written before the configured columns. If pos returns a column whose key also
				' matches a case below, that later write replaces this text.
				.Cells(UP2, cbf.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216134), True)).Text = util.YEAR4(행거래일자) & util.drSTR(iSOSEQ,
					6)
				
				' SS2 indexes both spFIELD and the sheet column, so cell positions follow the
				' configured order exactly.
				For SS2 = 0 To cbf.spFIELD.GetUpperBound(0)
					
					' Columns with an empty spFIELD(SS2, 1), always including the first, are
					' left-aligned; all others are right-aligned.
					If cbf.spFIELD(SS2, 1) = "" Then
						.Cells(UP2, SS2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
					Else
						.Cells(UP2, SS2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
					End If
					
					FLD = cbf.spFIELD(SS2, 0)
					' A column whose key matches no case keeps its alignment but gets no text.
					Select Case FLD
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216152)
							.Cells(UP2, SS2).Text = util.YEAR4(행거래일자)
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216160)
							.Cells(UP2, SS2).Text = util.STRT(행거래일자, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216170),
								"")
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216176)
							.Cells(UP2, SS2).Text = iSURYANG
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216188)
							' Each such cell runs its own lookup through DB연결, which is why the
							' connection stays open until the loop ends.
							.Cells(UP2, SS2).Text = ItemUT.F대분류명(DB연결, 거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216198)), 0)
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216218)
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216226)))
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216238)
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216246)))
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216256)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216272), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216280)
							.Cells(UP2, SS2).Text = SANAME
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216290)
							
							' Unit-price style values use xxPICEA, the next two columns use
							' xxPICPR, and amount, VAT and total use TRG with xxPICGUM.
							.Cells(UP2, SS2).Text = util.TRA(dGPRC, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216298), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216304)
							
							.Cells(UP2, SS2).Text = util.TRA(dGRPRCV, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216312), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216318)
							
							.Cells(UP2, SS2).Text = util.TRA(dJANADD, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216326), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216332)
							
							.Cells(UP2, SS2).Text = util.TRG(dGUMAK, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216340))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216346)
							
							.Cells(UP2, SS2).Text = util.TRG(dVAT, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216356))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216362)
							
							' Amount plus VAT: 1000 and 100 show as 1100.
							.Cells(UP2, SS2).Text = util.TRG((dGUMAK + dVAT), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216374))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216380)
							
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216394)))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216410)
							
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216424)))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216442)
							
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216450)))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216464)
							
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216476)))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216490)
							
							' iJAN starts at 0 and is never reset in this function. It rises once
							' per row carrying this column, so successive rows show drSTR(1, 4),
							' drSTR(2, 4) and so on.
							iJAN = iJAN + 1
							.Cells(UP2, SS2).Text = util.drSTR(iJAN, 4)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216500), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216512), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216522)
							
							Dim ARRT() As String
							' ReDim Preserve forces exactly three slots. A name that splits into
							' two parts leaves ARRT(2) as Nothing, and one that splits into four
							' loses the fourth.
							ARRT = Split(SANAME, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216530))
							ReDim Preserve ARRT(2)
							
							' The inner Select picks which of the three parts this column shows.
							Select Case FLD
								Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216536)
									
									.Cells(UP2, SS2).Text = ARRT(0)
								Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216548)
									
									.Cells(UP2, SS2).Text = ARRT(1)
								Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216558)
									.Cells(UP2, SS2).Text = ARRT(2)
							End Select
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216566)
							
							.Cells(UP2, SS2).Text = util.STRT(행거래일자, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216576), "")
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216582)
							
							.Cells(UP2, SS2).Text = util.TRA(util.NullToNum(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216594))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216606), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216612)
							
							.Cells(UP2, SS2).Text = util.TRA(util.NullToNum(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216624))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216636), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216642)
							
							.Cells(UP2, SS2).Text = util.TRA(util.NullToNum(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216654))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216666), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216672)
							.Cells(UP2, SS2).Text = util.TRA(util.NullToNum(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216682))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216696), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216702), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216712)
							
							' F자유규격 is called with the row's value and SANAME, and element 0 or 1
							' of its result is shown. It is called once per cell, so a row with
							' both columns calls it twice.
							Dim KBOX As String = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216722)))
							Dim KBAN As String = SANAME
							If FLD = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216732) Then
								.Cells(UP2, SS2).Text = MainUt.F자유규격(KBOX, KBAN)(0)
							Else
								.Cells(UP2, SS2).Text = MainUt.F자유규격(KBOX, KBAN)(1)
							End If
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216742)
							
							' A null becomes 0 before being converted together with dGPRC by
							' Ea2Box.
							Dim 이동BOX As Integer = util.NullToNum(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216754)))
							.Cells(UP2, SS2).Text = MainUt.Ea2Box(이동BOX, dGPRC, True, 0D, 0D, False)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216764)
							
							' Each of these columns does its own ItemRead keyed by iSURYANG,
							' differing only in the field requested, then formats with xxPICPR.
							.Cells(UP2, SS2).Text = util.TRA(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216776), iSURYANG, False, False), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216788), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216794)
							
							.Cells(UP2, SS2).Text = util.TRA(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216806), iSURYANG, False, False), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216818), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216824)
							
							.Cells(UP2, SS2).Text = util.TRA(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216836), iSURYANG, False, False), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216848), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216854)
							
							.Cells(UP2, SS2).Text = util.TRA(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216866), iSURYANG, False, False), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216878), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216884)
							
							.Cells(UP2, SS2).Text = util.TRA(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216896), iSURYANG, False, False), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216908), -1, -1)
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216914)
							
							.Cells(UP2, SS2).Text = util.TRA(ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216926), iSURYANG, False, False), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216938), -1, -1)
							
						' The case value is computed by config.SaName each time the Select reaches
						' it, not fixed at compile time.
						Case config.SaName(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216944))
							
							.Cells(UP2, SS2).Text = util.NullToStr(거래내역뷰.Item(SS).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216952)))
							
						Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(216968)
							
							' The text is derived from the row's code UP1 together with dGPRC.
							.Cells(UP2, SS2).Text = MainUt.KSTR2(UP1, dGPRC)
							
					End Select
				Next 
			End With
		Next 
		
		DB연결.Close()
		
		Return True
		Finally
			DB연결.Close()
		End Try
	End Function
End Class
