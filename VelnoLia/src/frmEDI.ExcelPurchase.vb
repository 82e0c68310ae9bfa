' Turns the selected rows of the external-slip grid into slip lines in the database. When CMS mode
' is off, a first pass gives a slip number to every row whose slip cell is blank, provided the
' sheet came from the PDA or auto-numbering is checked. It also runs one statement each time the
' order party changes. A second pass fills the shared cmdEDI parameters for each qualifying row
' and inserts it. Depending on settings it also writes order-sheet records, updates cost, adds
' set-component lines or saves CMS data. Finished rows are then removed and month and day checks
' run for the dates seen.
Imports LormeLia
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Management
Imports dzNet
Imports System.Net
Imports VelnoLia.Common
Imports System.Net.Json
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Threading.Thread
Imports System.Text

Partial Public Class frmEDI
#Region " Windows Form ˛¨¸® ±¸«µŔÚ"
	Inherits System.Windows.Forms.Form
#End Region

#Region "Sub"

	Private Sub ExcelPurchase()
		' nLine carries over from row to row. CMS mode resets it to 1 for each row, and the grid
		' path only adds 1 per row and per set component.
		Dim nLine As Integer, nCount As Integer, nSeq As Integer
		Dim 들_들코드 As Integer, 들_품목코드 As Integer, 들_l분류번호 As Integer

		Dim asRows As ArrayList, as월 As ArrayList
		Dim as일자 As New ArrayList
		as월 = New ArrayList

		Me.Cursor = Cursors.WaitCursor

		Dim nAutoKey발주 As Integer, nAutoKey발주Sheet As Integer
		Dim con As New OleDbConnection(config.ConnStr)
		Dim s구분 As String
		Dim nValue1 As Integer
		Dim sText1 As String, sText2 As String, sKey As String, 거래처코드 As String
		Dim tio지시서 As TIOSHEET
		Dim n전표 As Integer, iSet As Integer
		Dim d수량 As Decimal
		Dim s날짜 As String, s메모 As String, sExtra1 As String, sExtra2 As String
		Dim 금액 As Decimal
		Dim s세트규격 As String
		Dim ix As Integer, n품목코드 As Integer, n세트품목 As Integer
		Dim s세트명 As String
		Dim iRemove As Integer, n구분 As Integer
		Dim sYY As String, sCustomerNow As String
		Dim RoW As Integer
		Dim IL91 As IL91_BIGO2
		Dim sCustomer As String
		Dim d단가 As Decimal
		Dim nValue2 As Integer, nSet구분 As Integer

		Dim con미션 As New OleDbConnection(config.HostTaxNewConnStr)
		Dim s거래처 As String, s품명 As String, sIltxt As String = ""
		Dim n신규번호 As Integer, nSpreadRow As Integer, n일수 As Integer, n판매수량 As Integer, n전표번호 As Integer, n계정구분 As Integer
		Dim alOrderNo As New ArrayList

		' The second connection is needed only in CMS mode, for SaveCmsHost. Closing it at the end
		' when it was never opened is allowed by OleDbConnection.
		If ck효성CMS.Checked Then con미션.Open()

		con.Open()
		' cmdEDI is reused for every statement in this method. Its 17 unnamed parameters bind by
		' position in OLE DB. They are added once here and overwritten for each row, so every
		' insert that uses them must keep this placeholder order.
		cmdEDI = con.CreateCommand()
		cmdEDI.Parameters.Clear()
		cmdEDI.Parameters.Add("", OleDbType.VarChar, 8)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.VarChar, 255)
		cmdEDI.Parameters.Add("", OleDbType.Decimal)
		cmdEDI.Parameters.Add("", OleDbType.Decimal)
		cmdEDI.Parameters.Add("", OleDbType.Decimal)
		cmdEDI.Parameters.Add("", OleDbType.Decimal)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.Decimal)
		cmdEDI.Parameters.Add("", OleDbType.VarChar, 255)
		cmdEDI.Parameters.Add("", OleDbType.Integer)
		cmdEDI.Parameters.Add("", OleDbType.VarChar, 255)

		asRows = New ArrayList
		IL91 = New IL91_BIGO2
		tio지시서 = New TIOSHEET

		Dim d세액 As Decimal
		Dim sType As String, sOrd As String, sSpec As String
		Dim bFirst As Boolean
		Dim iItem_Sang1 As Integer
		Dim sOrdPrev As String
		Dim d원가 As Decimal
		Dim asSet As ArrayList
		Dim adapter As OleDbDataAdapter
		Dim dtSet As DataTable

		' Numbering is done here only outside CMS mode. CMS mode takes a fresh number per row from
		' F신규번호 in the second pass.
		If Not ck효성CMS.Checked Then
			With Fp외부.Sheets(0)
				sOrdPrev = ""
				bFirst = True

				For RoW = 0 To .RowCount - 1
					iItem_Sang1 = CInt(drVAL(.Cells(RoW, colMap.pos("상품코드", True, True)).Text, True))

					' Rows that already have a slip number are left alone, and they do not update
					' the values used for the comparison below.
					If (bPDA Or ck전표번호자동부여.Checked) AndAlso .Cells(RoW, colMap.pos("전표번호", True, True)).Text.Trim = "" Then

						' The first numbered row keeps the current nSeq. A later row moves it on
						' by one when its product code or 들코드 differs from the values saved after
						' the previous numbered row. For product codes 23, 19 and 22, a different
						' l분류번호 also moves it on.
						If bFirst Then
							bFirst = False
						ElseIf 들_품목코드 <> iItem_Sang1 _
						 OrElse 들_들코드 <> drVAL(.Cells(RoW, colMap.pos("들코드", True, True)).Text, True) _
						 OrElse ((iItem_Sang1 = 23 Or iItem_Sang1 = 19 Or iItem_Sang1 = 22) _
						  AndAlso 들_l분류번호 <> drVAL(.Cells(RoW, colMap.pos("l분류번호", True, True)).Text, True)) Then
							nSeq += 1
						End If

						sOrd = .Cells(RoW, colMap.pos("발주처코드", True, True)).Text

						' A non-blank order-party code that differs from the previous one restarts
						' numbering from F신규번호, raised to the start-number box if lower. If F신규번호
						' returns 12 and the box holds 100, nSeq is 100. If it returns 150, nSeq
						' is 150. This replaces any increment made just above for the same row.
						If sOrd.Trim.Length > 0 AndAlso sOrdPrev <> sOrd Then
							n신규번호 = tio지시서.F신규번호(con, SUBS(sOrd, 3, 10000000), "", "", True)
							If n신규번호 < drVAL(tb시작번호.Text, True) Then
								nSeq = CInt(drVAL(tb시작번호.Text, True))
							Else
								nSeq = n신규번호
							End If

							s거래처 = SUBS(.Cells(RoW, colMap.pos("거래처코드", True, True)).Text, 3, 10000000)

							nSpreadRow = CInt(.Cells(RoW, colMap.pos("Spread Row", True, True)).Value)
							n일수 = CInt(.Cells(RoW, colMap.pos("일수", True, True)).Value)
							n판매수량 = CInt(.Cells(RoW, colMap.pos("판매수량", True, True)).Value)

							cmdEDI.CommandText = "" & s거래처 & _
							 "" & nSeq & _
							 "" & nSpreadRow & _
							 "" & n일수 & _
							 "" & n판매수량 & _
							 "" & sIltxt & _
							 "" & config.xID & _
							 "" & Dns.GetHostName() & _
							 ""
							cmdEDI.ExecuteNonQuery()

							alOrderNo.Add(New Object() {s거래처, nSeq})

							sOrdPrev = sOrd
						End If

						' Writing the number back lets the second pass read it from the slip cell
						' like any other row.
						.Cells(RoW, colMap.pos("전표번호", True, True)).Text = nSeq

						들_품목코드 = CInt(drVAL(.Cells(RoW, colMap.pos("l분류번호", True, True)).Text, True))
						들_들코드 = CInt(drVAL(.Cells(RoW, colMap.pos("주문일", True, True)).Text, True))
						들_l분류번호 = CInt(drVAL(.Cells(RoW, colMap.pos("Spread Row", True, True)).Text, True))
					End If
				Next
			End With
		End If

		' sCustomer holds the party plus slip of the last order header written, so each slip gets
		' one header.
		sCustomer = ""
		sCustomerNow = ""

		With Fp외부.Sheets(0)
			For RoW = 0 To .RowCount - 1
				sType = .Cells(RoW, colMap.pos("", True, True)).Text
				sSpec = .Cells(RoW, colMap.pos("", True, True)).Text

				' A row qualifies when it is selected, one cell is blank and another is non-blank,
				' and drAT returns 0 for its type text.
				If (.IsSelected(RoW, 0) _
				 AndAlso .Cells(RoW, colMap.pos("", True, True)).Text.Trim = "" _
				 AndAlso .Cells(RoW, colMap.pos("", True, True)).Text.Trim <> "") _
				 And drAT("", sType, False) = 0 Then

					거래처코드 = SUBS(.Cells(RoW, colMap.pos("", True, True)).Text, 3, 10000000)

					' In CMS mode each row is a one-line slip for product 1518 with quantity 1.
					' The cell amount is treated as tax-inclusive: 11,000 gives a unit price and
					' amount of 10,000 and tax of 1,000.
					If ck효성CMS.Checked Then
						n전표 = tio지시서.F신규번호(con, 거래처코드, "", "", True)
						.Cells(RoW, colMap.pos("", True, True)).Text = n전표
						nLine = 1
						n구분 = 1
						n품목코드 = 1518
						d수량 = 1D
						d단가 = CDec(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True) / 1.1)
						금액 = d단가
						d세액 = CDec(금액 * 0.1)
					Else
						' Outside CMS mode the slip, class, product, quantity, price, amount and
						' tax all come from the row.
						n전표 = CInt(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
						nLine += 1
						n구분 = CInt(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
						n품목코드 = CInt(.Cells(RoW, colMap.pos("", True, True)).Value)
						d수량 = CDec(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
						d단가 = CDec(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
						금액 = CDec(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
						d세액 = CDec(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
					End If

					cmdEDI.Parameters("").Value = 거래처코드
					cmdEDI.Parameters("").Value = n전표
					cmdEDI.Parameters("").Value = nLine
					cmdEDI.Parameters("").Value = n구분
					cmdEDI.Parameters("").Value = .Cells(RoW, colMap.pos("", True, True)).Value
					cmdEDI.Parameters("").Value = n품목코드
					' The spec text is appended to the name only when it is non-blank after
					' trimming.
					If sSpec.TrimEnd.Length > 0 Then
						cmdEDI.Parameters("").Value = .Cells(RoW, colMap.pos("", True, True)).Text.TrimEnd & "" & sSpec.TrimEnd
					Else
						cmdEDI.Parameters("").Value = .Cells(RoW, colMap.pos("", True, True)).Text.TrimEnd
					End If
					cmdEDI.Parameters("").Value = d수량
					cmdEDI.Parameters("").Value = d단가
					cmdEDI.Parameters("").Value = 금액
					cmdEDI.Parameters("").Value = d세액
					cmdEDI.Parameters("").Value = .Cells(RoW, colMap.pos("", True, True)).Value
					cmdEDI.Parameters("").Value = .Cells(RoW, colMap.pos("", True, True)).Value
					' This parameter is 1 only when cfgFJUNINP5 is 5 and 0 otherwise.
					If config.cfgFJUNINP5 = 5 Then
						cmdEDI.Parameters("").Value = 1
					Else
						cmdEDI.Parameters("").Value = 0
					End If

					IL91.TimeStamp = TimeStamp()
					IL91.PDA_엑셀변환표식 = StrIF(bPDA, "", "")
					cmdEDI.Parameters("").Value = IL91.Encoding()
					cmdEDI.Parameters("").Value = 0

					If .Cells(RoW, colMap.pos("", True, True)).Value Is Nothing Then
						cmdEDI.Parameters("").Value = ""
					Else
						cmdEDI.Parameters("").Value = .Cells(RoW, colMap.pos("", True, True)).Value
					End If

					' The year digits choose the target table through cYY. as일자 and as월 keep each
					' distinct day and month once, for the checks after the loop.
					sYY = SUBS(.Cells(RoW, colMap.pos("", True, True)).Text, 3, 2)

					If as일자.IndexOf(SUBS(.Cells(RoW, colMap.pos("", True, True)).Text, 3, 8)) = -1 Then
						as일자.Add(SUBS(.Cells(RoW, colMap.pos("", True, True)).Text, 3, 8))
					End If
					If as월.IndexOf(SUBS(.Cells(RoW, colMap.pos("", True, True)).Text, 3, 5)) = -1 Then
						as월.Add(SUBS(.Cells(RoW, colMap.pos("", True, True)).Text, 3, 5))
					End If

					' On any failure here the message is shown, the connection is closed and the
					' method returns. Rows inserted earlier stay in the database, and no grid row
					' is removed because the removal loop is never reached.
					Try
						cmdEDI.CommandText = "" & cYY(CInt(sYY)) & "" & REPL("", 16) & ""
						cmdEDI.ExecuteNonQuery()
						nCount += 1

						' Order records are written only when the account combo is at index 9 or
						' 10 and the class is 21 or 13. The scalar read first supplies the sheet
						' key that later links the detail row and the final update.
						If (cb기본계정.SelectedIndex = 9 Or cb기본계정.SelectedIndex = 10) And (n구분 = 21 Or n구분 = 13) Then
							cmdEDI.CommandText = ""
							nAutoKey발주Sheet = CInt(cmdEDI.ExecuteScalar())

							s거래처 = 거래처코드
							n전표번호 = n전표
							n계정구분 = n구분

							nValue1 = CInt(.Cells(RoW, colMap.pos("", True, True)).Value)
							nValue2 = CInt(.Cells(RoW, colMap.pos("", True, True)).Value)

							sSpec = .Cells(RoW, colMap.pos("", True, True)).Text
							If sSpec.TrimEnd.Length > 0 Then
								s품명 = .Cells(RoW, colMap.pos("", True, True)).Text.TrimEnd & "" & sSpec.TrimEnd
							Else
								s품명 = .Cells(RoW, colMap.pos("", True, True)).Text.TrimEnd
							End If

							s날짜 = ""
							s메모 = Fp외부.Sheets(0).Cells(RoW, colMap.pos("", True, True)).Text & ""
							sExtra1 = ""
							sExtra2 = ""
							sText1 = ""
							sText2 = ""

							s날짜 = DTOC(dt납품예정일.Value, False, 0) & sText2
							sKey = STRT(s거래처, "", "") & "" & STRZERO(n전표번호, 5)

							sCustomerNow = 거래처코드 & n전표
							' A header is written only when party plus slip changes, so rows of
							' one slip must be adjacent to get a single header.
							If sCustomer <> sCustomerNow Then
								cmdEDI.CommandText = "" & YEAR4(s거래처) & _
								 "" & n계정구분 & _
								 "" & n전표번호 & _
								 "" & nValue1 & _
								 "" & nValue2 & _
								 "" & sKey & _
								 "" & s날짜 & _
								 "" & s메모 & _
								 "" & sExtra1 & _
								 "" & sExtra2 & _
								 ""
								cmdEDI.ExecuteNonQuery()
								sCustomer = sCustomerNow
							End If

							s구분 = StrIF(n구분 = 13, "", "")

							cmdEDI.CommandText = "" & s구분 & _
							 "" & s거래처 & _
							 "" & n품목코드 & _
							 "" & nValue1 & _
							 "" & nValue2 & _
							 "" & d단가 & _
							 "" & DTOC(dt납품예정일.Value, False, 0) & _
							 "" & d수량 & _
							 "" & 0 & _
							 "" & d수량 & _
							 "" & sKey & _
							 "" & s품명 & _
							 "" & nAutoKey발주Sheet & _
							 ""
							cmdEDI.ExecuteNonQuery()

							' The new order key is stored in IL91 before Encoding is called, so
							' the encoded text written next includes it.
							cmdEDI.CommandText = ""
							nAutoKey발주 = CInt(cmdEDI.ExecuteScalar())
							IL91.autokey발주 = nAutoKey발주

							cmdEDI.CommandText = "" & drLEFT(s거래처, 2) & "" & IL91.Encoding() & "" & nAutoKey발주Sheet
							cmdEDI.ExecuteNonQuery()
						End If

						' The cost is updated only for classes 2 and 4, and only when svFWONGA is
						' 2.
						If (n구분 = 2 Or n구분 = 4) AndAlso config.svFWONGA = 2 Then
							d원가 = CDec(drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True))
							cmdEDI.CommandText = "" & d원가 & "" & n품목코드
							cmdEDI.ExecuteNonQuery()
						End If
					Catch ex As Exception
						MsgBox(ex.Message & "")
						con.Close()
						Exit Sub
					End Try

					' For set kinds 1 and 5, each component adds a line to the same slip, with
					' quantity equal to the row quantity times the component quantity. For
					' example, 3 sets of a component counted 2 give 6. Parameters not reassigned
					' in the loop keep the parent row's values.
					If ckSet처리.Checked AndAlso n품목코드 > 0 Then
						nSet구분 = CInt(ItemUT.ItemReadFast(con, "", n품목코드, False, False))
						s세트명 = CStr(ItemUT.ItemReadFast(con, "", n품목코드, False, False))
						s세트규격 = CStr(ItemUT.ItemReadFast(con, "", n품목코드, False, False))

						If nSet구분 = 1 Or nSet구분 = 5 Then
							dtSet = New DataTable
							adapter = New OleDbDataAdapter("" & n품목코드 & "", con)
							dtSet = New DataTable
							adapter.Fill(dtSet)

							asSet = New ArrayList
							For iSet = 0 To dtSet.Rows.Count - 1
								With dtSet.Rows(iSet)
									asSet.Add(New Object() {.Item(""), .Item("")})
								End With
							Next

							For ix = 0 To asSet.Count - 1
								nLine += 1
								n세트품목 = CInt(asSet(ix)(0))

								cmdEDI.Parameters("").Value = nLine

								' Only values 15, 16 and 20 set this parameter. Any other value
								' leaves the value from the previous line.
								Select Case drVAL(.Cells(RoW, colMap.pos("", True, True)).Text, True)
									Case 15
										cmdEDI.Parameters("").Value = config.xKIND.본부
									Case 16, 20
										cmdEDI.Parameters("").Value = config.xKIND.협부
								End Select

								cmdEDI.Parameters("").Value = n세트품목
								cmdEDI.Parameters("").Value = TRA(d수량, config.xxPICEA, "", -1, -1).Trim & _
								 "" & n품목코드 & _
								 "" & s세트명.Trim & _
								 "" & s세트규격.Trim
								cmdEDI.Parameters("").Value = d수량 * asSet(ix)(1)
								cmdEDI.Parameters("").Value = 0
								cmdEDI.Parameters("").Value = 0
								cmdEDI.Parameters("").Value = 0

								Try
									cmdEDI.CommandText = "" & cYY(CInt(sYY)) & "" & REPL("", 16) & ""
									cmdEDI.ExecuteNonQuery()
								Catch ex As Exception
									MsgBox(ex.Message & "")
									con.Close()
									Exit Sub
								End Try
							Next
						End If
					End If

					' Row indices are only collected here, because removing a row now would shift
					' the indices of the rows still to be read.
					asRows.Add(RoW)

					If ck효성CMS.Checked Then
						Select Case sType
							Case "", ""
								SaveCmsA(con, RoW)
								SaveCmsHost(con, con미션, RoW)
							Case ""
								SaveCmsB(con, RoW)
						End Select
					End If
				End If
			Next

			' Removing from the end keeps earlier indices valid. With rows 2 and 5 collected, row
			' 5 is removed first and row 2 is still row 2.
			For iRemove = asRows.Count - 1 To 0 Step -1
				.RemoveRows(CInt(asRows(iRemove)), 1)
			Next

			.ClearSelection()
		End With

		RefreshGrid()

		' Each distinct month and then each distinct day seen above is passed on once, after the
		' grid has been refreshed.
		For ix = 0 To as월.Count - 1
			MainUt.MISUCHECK("", CStr(as월(ix) & ""), Nothing)
		Next

		For ix = 0 To as일자.Count - 1
			ILUTIL.F일결산표시(con, CStr(as일자(ix)), False)
		Next

		MainUt.F작업로그기록(con, Text, "", False, "", 0, "")

		con.Close()
		con미션.Close()

		Me.Cursor = Cursors.Arrow

		' The count includes only main-line inserts that succeeded, not set-component lines.
		MsgBox("" & nCount, MsgBoxStyle.Information, "")
	End Sub
#End Region

End Class
