Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Imports FarPoint
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports ed6Ijd6V48tSg9p6EG

Partial Public Class WONJANG
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Builds a payment statement grid in frm출력 from the rows of ascw's filtered view. Each row that
	''' passes the filters becomes one joined string whose first eight characters are the date key,
	''' and the sorted list of those strings drives everything after it. The distinct group keys
	''' become amount columns, placed between three leading columns and eight trailing ones, and the
	''' distinct date keys become day blocks. Each day gets two header rows, one row per entry key
	''' with a row total, a blank row and a row of subtotals for each column; repeated cells down
	''' one column are then merged. The views dt거래처, dt품목 and dt사원 and the flags is거래처전체, is사원전체 and is품목전체
	''' must be set before the call, and form fields such as s전표 and d행수량 are overwritten along the
	''' way.
	''' </summary>
	Private Sub asgj()
		' Returns at once, before any state changes, when this check yields True.
		If enOkNhWuVuCNOPbMVj.e6EgGHlmH(19576) = True Then
			Exit Sub
		End If
		
		Dim asgjary As New ArrayList
		Dim asgjary1 As New ArrayList
		
		' The row filter is built from two literal values, and the loop below reads only the rows
		' it leaves in the view, so it must be set first.
		ascw.DefaultView.RowFilter = "" & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624242) & "19" & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624314) & "22"
		
		' With no matching rows the form is reset through F작업중설정(False) and the cursor is restored;
		' no connection is opened and nothing is drawn.
		If ascw.DefaultView.Count = 0 Then
			F작업중설정(False)
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Exit Sub
		End If
		
		Dim asgjcmd As OleDbCommand
		
		cn조회 = New OleDbConnection(config.ConnStr)
		cn조회.Open()
		
		asgjcmd = cn조회.CreateCommand
		
		Dim asgjyy As Integer
		
		Dim i As Integer
		Dim j As Integer
		Dim p As Integer
		Dim q As String
		Dim asgji As Integer
		Dim asgjrowst As Integer
		
		Dim asgjpart As Integer
		Dim asgjstep As Integer
		Dim asgjjanmon() As Decimal
		
		Dim asgjcon1 As String
		
		Dim asgjkwamok As String
		Dim asgjkisung As String
		Dim arvo_pboho As String
		Dim arvo_aname As String
		Dim asgjgumok1 As Object
		Dim asgjgumok2 As Object
		Dim asgjgumok3 As Object
		Dim asgjgumok4 As Object
		Dim asgjbal As Object
		Dim asgjcon As Object
		Dim asgjp2val As Object
		
		Dim asgjmok3 As Object
		
		Dim asgjP2 As Integer
		Dim asgjp3 As Object
		Dim asgjp4 As Integer
		
		Dim asgjcol3 As Integer
		Dim asgjcolsu As Integer
		
		Dim asgjmok1idx As Integer
		Dim asgjmok2idx As Integer
		Dim asgjmok3idx As Integer
		
		Dim asgjrow As Integer
		
		Dim asgjctmp As Integer
		Dim asgjrtmp As Integer
		
		Dim asgjtmp As Object
		
		Dim adfk As Boolean
		
		Dim ascb25 As Integer
		
		Dim aby() As String
		Dim asgjsp() As String
		
		' Each view row passes a chain of checks that can only turn adfk from True to False; a row
		' that keeps adfk True is appended to asgjary1 as one joined string.
		For asgjyy = 0 To ascw.DefaultView.Count - 1
			With ascw.DefaultView(asgjyy)
				
				' CInt and CDec throw on DBNull, so these columns must always hold values; the
				' results go into form fields that later code reads.
				arwk = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624342)))
				s전표 = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624360)))
				i순번 = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624380)))
				i계정 = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624390)))
				asgjpart = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624408)))
				d행수량 = CDec(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624426)))
				d행단가 = CDec(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624434)))
				arwh = CDec(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624448)))
				arwi = CDec(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624458)))
				
				i거래처A = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624474)))
				i거래처B = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624486)))
				i사원 = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624502)))
				
				ascb25 = dt품목.DefaultView.Find(asgjpart)
				
				adfk = True
				
				If adfk = True Then
					' When an employee is fixed in config and the setting read through util.cfg숫자
					' is zero, rows for any other i사원 are dropped.
					If config.x사원고정 > 0 Then
						If util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624510), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624530), "") = 0 Then
							If i사원 <> config.x사원고정 Then
								adfk = False
							End If
						End If
					End If
				End If
				
				
				If adfk = True Then
					' Rows with both i거래처A and i거래처B zero are kept only when is거래처전체 is True; in the
					' same way, rows with part 0 need is품목전체 and rows with i사원 0 need is사원전체.
					If i거래처A = 0 And i거래처B = 0 Then
						If is거래처전체 = False Then
							adfk = False
						End If
					End If
				End If
				
				If adfk = True Then
					If asgjpart = 0 Then
						If is품목전체 = False Then
							adfk = False
						End If
					End If
				End If
				
				If adfk = True Then
					If i사원 = 0 Then
						If is사원전체 = False Then
							adfk = False
						End If
					End If
				End If
				
				' All indexes are reset to -1, meaning not found, for every row, so a lookup from
				' the previous row cannot carry into this one.
				asgjmok1idx = -1
				ascb25 = -1
				asgjmok3idx = -1
				asgjmok2idx = -1
				asgjP2 = -1
				asgjp4 = -1
				
				If adfk = True Then
					If i거래처A > 0 Or i거래처B > 0 Then
						
						' When i계정 is 99 no lookup is done, so with is거래처전체 False such a row is
						' dropped by the next check; i거래처C is not assigned in this method and keeps
						' its earlier value.
						If i계정 <> 99 Then
							If i계정 = 98 Then
								asgjmok1idx = dt거래처.DefaultView.Find(i거래처A)
							Else
								asgjmok1idx = dt거래처.DefaultView.Find(i거래처A)
								asgjmok2idx = dt거래처.DefaultView.Find(i거래처B)
								asgjP2 = dt거래처.DefaultView.Find(i거래처C)
							End If
						End If
						
						' With is거래처전체 False, a row survives only if at least one of the looked-up
						' codes exists in dt거래처's view.
						If is거래처전체 = False Then
							If asgjmok1idx = -1 Then
								If asgjmok2idx = -1 Then
									If asgjP2 = -1 Then
										adfk = False
									End If
								End If
							End If
						End If
					End If
				End If
				
				If adfk = True Then
					If i사원 > 0 Then
						' A positive i사원 must exist in dt사원's view unless is사원전체 is True.
						asgjp4 = dt사원.DefaultView.Find(i사원)
						If is사원전체 = False Then
							If asgjp4 = -1 Then
								adfk = False
							End If
						End If
					End If
				End If
				
				If adfk = True Then
					If asgjpart > 0 Then
						' A part found in dt품목's view is also checked by MainUt.PART_FOUND against
						' another column of the row; a part that is not found in dt품목 is kept.
						ascb25 = dt품목.DefaultView.Find(asgjpart)
						If ascb25 > -1 Then
							asgjctmp = CInt(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624536)))
							If MainUt.PART_FOUND(asgjpart, asgjctmp) = False Then
								adfk = False
							End If
						End If
					End If
				End If
				
				If adfk = True Then
					' The kind column decides which set of columns fills the text fields, so both
					' branches must fill the same variables for the joined string below.
					If .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624556)) = config.xKIND.지외 Then
						arvo_pboho = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624574)))
						arvo_aname = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624592)))
						asgjgumok4 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624612))
						asgjp2val = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624628))
						asgjgumok2 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624644))
						asgjmok3 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624664))
						asgjcon = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624682))
						arvo_aname = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624702)))
						asgjp3 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624722))
						asgjgumok1 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624740))
						asgjbal = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624758)))
						asgjgumok3 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624778)))
						asgjtmp = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624798)))
					Else
						arvo_pboho = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624818)))
						arvo_aname = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624836)))
						asgjgumok4 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624856))
						asgjp2val = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624872))
						asgjgumok2 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624888))
						asgjmok3 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624908))
						asgjcon = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624926))
						asgjp3 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624946))
						asgjgumok1 = .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624964))
						
						asgjbal = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624982)))
						asgjgumok3 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625002)))
						asgjtmp = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625022)))
					End If
					
					asgjkwamok = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625042)))
					' A blank or whitespace kwamok is replaced by a fixed default text, so this
					' piece is never empty in the joined string.
					If asgjkwamok.Trim.Length = 0 Then
						asgjkwamok = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625060)
					End If
					
					asgjkisung = CStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625072)))
					
					' The string starts with s전표, so sorting orders entries by date key first.
					' Later code splits it with util.drSPLIT and reads fields by position, with
					' the amount at 7 and the part at 15, so the order of pieces here fixes those
					' indexes.
					asgjcon1 = s전표 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625092) & asgjkwamok & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625098) & arvo_pboho & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625104) & .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625110)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625122) & .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625128)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625138) & .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625144)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625164) & asgjkwamok & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625172) & asgjcon & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625180) & arvo_pboho & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625188) & .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625196)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625208) & .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625216)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625226) & asgjkisung & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625234) & .Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625242)) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625250) & asgjgumok2 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625258) & asgjp3 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625266) & asgjp2val & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625274) & asgjgumok1 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625282) & asgjbal & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625290) & asgjgumok3 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625298) & asgjtmp & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625306) & asgjpart
					
					
					asgjary1.Add(asgjcon1)
				End If
			End With
		Next
		
		cn조회.Close()
		
		If asgjary1.Count = 0 Then
			F작업중설정(False)
			Me.Cursor = System.Windows.Forms.Cursors.Arrow
			Exit Sub
		End If
		
		' ArrayList.Sort compares the strings with the default comparer, which leaves entries
		' grouped by date key and then by the fields that follow it.
		asgjary1.Sort()
		
		frm출력.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625314)
		frm출력.MeText양식여백 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625326)
		frm출력.c환경폭디폴트 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625340)
		
		Dim asgjdt As DateTime
		
		asgjdt = dt1.Value
		
		Dim asgjary2 As New ArrayList
		Dim asgjpartary As New ArrayList
		Dim asgjary3 As New ArrayList
		
		'날짜와 부서를 묶는다.
		For i = 0 To asgjary1.Count - 1
			' The first eight characters are the date key; s전표 is reused to hold it.
			s전표 = util.drLEFT(asgjary1.Item(i), 8)
			aby = util.drSPLIT(asgjary1.Item(i), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625428), 20, 1000)
			asgjpart = CInt(util.drVAL(aby(15), True))
			' Each distinct combination of fields 6, 4, 5 and 15 becomes one amount column, and
			' IndexOf skips duplicates.
			q = aby(6) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625436) & aby(4) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625444) & aby(5) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625452) & aby(15)
			
			If asgjary2.IndexOf(q) = -1 Then
				asgjary2.Add(q)
			End If
			
			If asgjary3.IndexOf(s전표) = -1 Then
				asgjary3.Add(s전표)
			End If
		Next
		
		asgjary3.Sort()
		' After sorting, position i in asgjary2 is print column 3 + i, and asgjpartary is filled
		' in the same order, so the part at index i names that column.
		asgjary2.Sort()
		
		For i = 0 To asgjary2.Count - 1
			asgjsp = util.drSPLIT(asgjary2.Item(i), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625460), 10, 1000)
			
			asgjpart = CInt(util.drVAL(asgjsp(3), True))
			
			asgjpartary.Add(asgjpart)
		Next
		
		'프린트 columncount 계산 및 배열선언
		frm출력.fpS.ColumnCount = 3 + asgjary2.Count + 8
		asgjcolsu = frm출력.fpS.ColumnCount
		' spFIELD holds one definition row per print column, with the header text at index 0.
		ReDim frm출력.spFIELD(asgjcolsu - 1, 4)
		
		'머리설정
		frm출력.spFIELD(0, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625468)
		frm출력.spFIELD(0, 1) = ""
		frm출력.spFIELD(0, 2) = ""
		frm출력.spFIELD(0, 4) = ""
		frm출력.spFIELD(1, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625476)
		frm출력.spFIELD(1, 1) = ""
		frm출력.spFIELD(1, 2) = ""
		frm출력.spFIELD(1, 4) = ""
		frm출력.spFIELD(2, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625490)
		frm출력.spFIELD(2, 1) = ""
		frm출력.spFIELD(2, 2) = ""
		frm출력.spFIELD(2, 4) = ""
		
		' asgjrow moves in step with the columns: starting at 2, the group loop fills 3 to 6 in
		' the example and the eight blocks below fill 7 to 14, the last column.
		asgjrow = 2
		asgjrtmp = asgjrow + 1
		
		For i = 0 To asgjary2.Count - 1
			asgjrow = asgjrow + 1
			asgjsp = util.drSPLIT(asgjary2.Item(i), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625500), 10, 1000)
			' The group header joins fields 6 and 4 with a separator, so it can later be split
			' across two header rows.
			frm출력.spFIELD(asgjrow, 0) = asgjsp(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625508) & asgjsp(1)
			frm출력.spFIELD(asgjrow, 1) = ""
			frm출력.spFIELD(asgjrow, 2) = ""
			frm출력.spFIELD(asgjrow, 4) = ""
		Next
		
		asgjrow = asgjrow + 1
		asgjcol3 = asgjrow
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625514)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625522)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625532)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625542)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625554)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625562)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625576)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		asgjrow = asgjrow + 1
		frm출력.spFIELD(asgjrow, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625586)
		frm출력.spFIELD(asgjrow, 1) = ""
		frm출력.spFIELD(asgjrow, 2) = ""
		frm출력.spFIELD(asgjrow, 4) = ""
		
		
		
		frm출력.spEXTEND = {{enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625596), ""}, {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625604), ""}, {enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625612), ""}}
		frm출력.fp정의(True, True)
		frm출력.Title = frm출력.Text
		frm출력.c환경폰트디폴트 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625620)
		
		frm출력.SubTitle = {util.YEAR4(asak) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625726) & util.YEAR4(asal), s사원범위}
		' The grid is emptied here, and every row below is appended by raising RowCount.
		frm출력.fpS.RowCount = 0
		frm출력.is헤더 = False
		frm출력.is엑셀헤더표시 = False
		
		Dim asgjty As String
		Dim asgjgm4 As String
		Dim asgjbuse1 As Integer
		Dim asgjgmtmp As String
		Dim asgjfont As Font
		Dim asgjp4old As String
		Dim asgjrprt As String
		Dim asgjstrsave As String
		
		Dim asgjjanmon1 As Decimal
		
		asgjstrsave = ""
		asgjgm4 = ""
		asgjgmtmp = ""
		asgjrprt = ""
		asgjfont = New System.Drawing.Font(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625732), 10, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
		asgjp4old = ""
		
		
		' Holds one subtotal per group column, cleared at the start of each day.
		ReDim asgjjanmon(asgjpartary.Count)
		
		
		' Builds one block per distinct date key, in ascending order.
		For p = 0 To asgjary3.Count - 1
			frm출력.fpS.RowCount += 1
			i출력행 = frm출력.fpS.RowCount - 1
			For i = 0 To asgjcolsu - 1
				' The first header row shows the part of each column header before the separator.
				asgjsp = util.drSPLIT(frm출력.spFIELD(i, 0), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625740), 2, 1000)
				frm출력.fpS.Cells(i출력행, i).Text = asgjsp(0)
			Next
			' The day cell shows the date key from its fourth character on, plus the weekday from
			' util.YOIL; CDate requires the key to parse as a date.
			frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625746), True)).Text = util.SUBS(asgjary3.Item(p), 4, 10000000) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625756) & util.YOIL(util.DTOC(CDate(asgjary3.Item(p)), False, 0), False) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625762)
			
			frm출력.fpS.RowCount += 1
			i출력행 = frm출력.fpS.RowCount - 1
			For i = 0 To asgjcolsu - 1
				asgjsp = util.drSPLIT(frm출력.spFIELD(i, 0), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625768), 0, 1000)
				
				' A two-part header shows its second part on the second row; a one-part header
				' instead spans both rows, except in column 2.
				If asgjsp.Length = 2 Then
					frm출력.fpS.Cells(i출력행, i).Text = asgjsp(1)
				Else
					If i <> 2 Then
						frm출력.fpS.Cells(i출력행 - 1, i).RowSpan = 2
					End If
				End If
			Next
			frm출력.fpS.Cells(i출력행, 0).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625774)
			frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625782), True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625792)
			' Draws lines only at the top and bottom of the two header rows, across all columns.
			frm출력.fpS.Cells(i출력행 - 1, 0, i출력행, asgjcolsu - 1).Border = New LineBorder(System.Drawing.Color.Black, 1, False, True, False, True)
			
			asgjp4old = ""
			util.AFILL(asgjjanmon, 0)
			
			asgjjanmon1 = 0
			asgjbuse1 = 0
			asgjstep = 0
			' Every entry is scanned, and only those with this day's date key are used.
			For i = 0 To asgjary1.Count - 1
				
				s전표 = util.drLEFT(asgjary1.Item(i), 8)
				
				If asgjary3.Item(p) = s전표 Then
					aby = util.drSPLIT(asgjary1.Item(i), enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625802), 20, 1000)
					
					d행수량 = CDec(util.drVAL(aby(7), True))
					
					' The same combination of fields 6, 4, 5 and 15 is looked up in asgjary2, so the
					' amount goes to the column built for this entry's combination.
					ascb = asgjary2.IndexOf(aby(6) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625436) & aby(4) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625444) & aby(5) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625452) & aby(15))
					' A new row starts when fields 1 and 3 change, or when the same key already
					' has text in this group column; before moving on, the running total is
					' written to the row being left. Example: same-key entries of 100 in group 0,
					' 50 in group 1 and 30 in group 0 give one row with 100, 50 and a total of
					' 150, then a new row with 30.
					If asgjp4old <> aby(1) & aby(3) Then
						asgjp4old = aby(1) & aby(3)
						frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625810), True)).Text = util.TRA(asgjjanmon1, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625818), -1, -1)
						asgjjanmon1 = 0
						frm출력.fpS.RowCount += 1
						i출력행 = frm출력.fpS.RowCount - 1
					ElseIf frm출력.fpS.Cells(i출력행, 3 + ascb).Text <> "" Then
						frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625824), True)).Text = util.TRA(asgjjanmon1, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625832), -1, -1)
						asgjjanmon1 = 0
						frm출력.fpS.RowCount += 1
						i출력행 = frm출력.fpS.RowCount - 1
					End If
					frm출력.fpS.Cells(i출력행, 3 + ascb).Text = util.TRA(d행수량, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625838), -1, -1)
					' Adds the amount both to its column's day subtotal and to the current row's
					' total.
					asgjjanmon(ascb) += d행수량
					asgjjanmon1 = asgjjanmon1 + d행수량
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625844), True)).Text = aby(1)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625852), True)).Text = aby(2)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625866), True)).Text = aby(3)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625876), True)).Text = aby(8)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625886), True)).Text = aby(9)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625896), True)).Text = aby(10)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625908), True)).Text = aby(11)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625916), True)).Text = aby(12)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625930), True)).Text = aby(13)
					frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625940), True)).Text = aby(14)
				End If
				' This is rewritten on every pass, so the last data row of the day ends with its
				' own running total; in the example above it shows 30.
				frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625950), True)).Text = util.TRA(asgjjanmon1, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625958), -1, -1)
				
			Next
			
			' Leaves one blank row and puts the subtotal row after it; in the example, group 0
			' shows 130 and group 1 shows 50.
			frm출력.fpS.RowCount += 2
			i출력행 = frm출력.fpS.RowCount - 1
			
			frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625964), True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625974)
			For j = 0 To asgjpartary.Count - 1
				frm출력.fpS.Cells(i출력행, 3 + j).Text = util.TRA(asgjjanmon(j), config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625982), -1, -1)
			Next
		Next
		
		
		' Merges runs of equal text down one column: asgjrowst marks the first row of a run and
		' asgji its length, and the span is set when the text changes. For texts a, a, a, b, row 0
		' spans 3 rows and row 3 starts a new run.
		asgjty = ""
		For i출력행 = 0 To frm출력.fpS.RowCount - 1
			If asgjty = frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625988), True)).Text Then
			Else
				asgjty = frm출력.fpS.Cells(i출력행, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3625996), True)).Text
				If i출력행 > 0 Then
					frm출력.fpS.Cells(asgjrowst, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3626004), True)).RowSpan = asgji
					' Spans of more than one row are top-aligned unless the cell holds one
					' specific text.
					If frm출력.fpS.Cells(asgjrowst, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3626012), True)).Text <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(3626020) And asgji > 1 Then
						frm출력.fpS.Cells(asgjrowst, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3626028), True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
					End If
				End If
				asgjrowst = i출력행
				asgji = 0
			End If
			asgji = asgji + 1
		Next
		' The last run has no change after it, so its span is set after the loop.
		If asgji > 0 Then
			frm출력.fpS.Cells(asgjrowst, frm출력.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(3626036), True)).RowSpan = asgji
		End If
		frm출력.fpS.Cells(0, 0, frm출력.fpS.RowCount - 1, frm출력.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		
		' Set only when the method reaches its end; the early exits leave it unchanged.
		asgjfont.Dispose()
		is출력완료 = True
	End Sub
	
End Class
