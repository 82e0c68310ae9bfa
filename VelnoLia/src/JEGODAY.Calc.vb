Imports System.Data.OleDb

Partial Public Class JEGODAY
	Inherits System.Windows.Forms.Form

	Private FromI As Integer
	''' <summary>
	''' JiGu picks the opening stock tables and the MAKE routine: 1 uses WONJEGO_TABLE, 2 sums each
	''' branch in JIGARR from WONJEGO_TABLEZ, and 3 adds both.
	''' </summary>
	Private JiGu As Integer
	Private JIGARR() As Integer
	Private MDAY1 As String
	Private MDAY2 As String
	Private WONJEGO_TABLE As DataTable
	Private WONJEGO_TABLEZ As DataTable
	Private WONJEGO_TABLE201 As DataTable
	Private JEGO_TABLE As DataTable
	Private ET As Decimal
	Private ST As Decimal
	Private mSUNIB As CSUNIB
	Private fpX As frmPRINT
	Private is최종입고일 As Boolean
	Private is최종매입단가 As Boolean

	''' <summary>
	''' Column indexes into fpX.fpS, which must be set before JEGODAY_CALC_MAKE writes a row.
	''' </summary>
	Private posto As Integer
	Private postcs As Integer
	Private postcs2 As Integer
	Private posteo As Integer
	Private posteos As Integer

	Private Sub JEGODAY_CALC_MAKE(ByVal irow As Integer, ByVal ItemCode As Integer)
		Dim i As Integer
		Dim num_st As Decimal
		Dim num_eo As Decimal

		' _ea starts from the row's current cell, and each branch found adds its second carried
		' quantity to it.
		Dim _ea As Decimal = fpX.fpS.Cells(irow, posto).Value

		Select Case JiGu
			Case 1
				' Find returns -1 when the item is missing, so num_st stays 0.
				i = WONJEGO_TABLE.DefaultView.Find(ItemCode)
				If i > -1 Then
					num_st = WONJEGO_TABLE.DefaultView(i)(to이월수량)
				End If
			Case 2
				For n As Integer = 0 To JIGARR.Length - 1
					' With two branches carrying 5 and 3, num_st ends as 8.
					i = WONJEGO_TABLEZ.DefaultView.Find(ItemUT.F지점이월재고검색문자열(ItemCode, JIGARR(n)))
					If i > -1 Then
						num_st += WONJEGO_TABLEZ.DefaultView(i)(to제품이월수량)
						_ea += util.NullToNum(WONJEGO_TABLEZ.DefaultView(i)(to제품이월수량2))
					End If
				Next
			Case 3
				i = WONJEGO_TABLE.DefaultView.Find(ItemCode)
				If i > -1 Then
					num_st = WONJEGO_TABLE.DefaultView(i)(to이월수량)
				End If
				For n As Integer = 0 To JIGARR.Length - 1
					i = WONJEGO_TABLEZ.DefaultView.Find(ItemUT.F지점이월재고검색문자열(ItemCode, JIGARR(n)))
					If i > -1 Then
						num_st += WONJEGO_TABLEZ.DefaultView(i)(to제품이월수량)
						_ea += util.NullToNum(WONJEGO_TABLEZ.DefaultView(i)(to제품이월수량2))
					End If
				Next
		End Select

		' The opening quantity goes into both postcs and postcs2.
		fpX.fpS.Cells(irow, postcs).Value = num_st
		fpX.fpS.Cells(irow, postcs2).Value = num_st
		fpX.fpS.Cells(irow, posto).Text = _ea

		' This extra carried quantity is read only when cfgFJUNINP5 is 5; the JiGu 1 case looks it
		' up under branch key 0.
		If config.cfgFJUNINP5 = 5 Then
			Select Case JiGu
				Case 1
					i = WONJEGO_TABLE201.DefaultView.Find(ItemUT.F지점이월재고검색문자열(ItemCode, 0))
					If i > -1 Then
						num_eo += WONJEGO_TABLE201.DefaultView(i)(to제품이월수량)
					End If
				Case 2
					For n As Integer = 0 To JIGARR.Length - 1
						i = WONJEGO_TABLE201.DefaultView.Find(ItemUT.F지점이월재고검색문자열(ItemCode, JIGARR(n)))
						If i > -1 Then
							num_eo += WONJEGO_TABLE201.DefaultView(i)(to제품이월수량)
						End If
					Next
				Case 3
					i = WONJEGO_TABLE201.DefaultView.Find(ItemUT.F지점이월재고검색문자열(ItemCode, 0))
					If i > -1 Then
						num_eo += WONJEGO_TABLE201.DefaultView(i)(to제품이월수량)
					End If
					For n As Integer = 0 To JIGARR.Length - 1
						i = WONJEGO_TABLE201.DefaultView.Find(ItemUT.F지점이월재고검색문자열(ItemCode, JIGARR(n)))
						If i > -1 Then
							num_eo += WONJEGO_TABLE201.DefaultView(i)(to제품이월수량)
						End If
					Next
			End Select

			fpX.fpS.Cells(irow, posteo).Value = num_eo
			fpX.fpS.Cells(irow, posteos).Value = num_eo
		End If

	End Sub

	Private Sub JEGODAY_CALC(ByVal CONN As OleDbConnection)
		Dim jego As New MAKE_JEGOCOM
		jego.f = New fp유틸(fpX.fp)
		jego.f.spFIELD = fpX.spFIELD
		jego.f.spEXTEND = fpX.spEXTEND
		jego.JiWork = JiGu
		jego.JIGARR = JIGARR
		jego.MDAY1 = MDAY1
		jego.MDAY2 = MDAY2
		jego.ParamConn = CONN
		jego.is최종입고일 = Me.is최종입고일
		jego.is최종매입단가 = Me.is최종매입단가
		' ReDim drops the category totals from any earlier call.
		ReDim aBI(config.BIARR.Length - 1)

		' Rows dated before this cutoff skip every step except F최종입고일.
		Dim s월초기준 As String = util.YEAR4(util.drLEFT(MDAY1, 2) & "31")

		For i As Integer = 0 To JEGO_TABLE.Rows.Count - 1
			FromI = FromI + 1
			Dim DR As DataRow = JEGO_TABLE.Rows(i)

			jego.ddate = DR(to일자)
			jego.dno = DR(to번호)
			jego.kind = DR(to종류)
			jego.cust = DR(to거래처)
			jego.daeche = DR(to대체)
			jego.itemcode = DR(to품목)
			jego.ea = DR(to수량)
			jego.ea2 = DR(to수량2)
			jego.price = DR(to단가)
			jego.gum = DR(to금액)
			jego.vat = DR(to부가세)

			If util.YEAR4(jego.ddate) >= s월초기준 Then
				jego.WONJEGO_MAKE(True)

				' Rows between the cutoff and MDAY1 run WONJEGO_MAKE twice, first with True and
				' then with False.
				If util.YEAR4(jego.ddate) < util.YEAR4(MDAY1) Then
					jego.WONJEGO_MAKE(False)
				End If

				If util.YEAR4(jego.ddate) >= util.YEAR4(MDAY1) And util.YEAR4(jego.ddate) <= util.YEAR4(MDAY2) Then
					Select Case jego.kind
						Case 11 : SUMSU += jego.vat
						Case 10 : SUMGS += jego.gum
						Case 7, 8
							' Only ea from 1 to the upper bound counts: with bound 4, ea 3 adds
							' gum to aBI(3), while ea 0 or 5 adds nothing, even to SUMBI.
							If jego.ea > 0 And jego.ea <= aBI.GetUpperBound(0) Then
								aBI(Convert.ToInt32(jego.ea)) += jego.gum
								SUMBI += jego.gum
							End If
					End Select

					Select Case JiGu
						Case 1 : jego.MAKE1()
						Case 2 : jego.MAKE2()
						Case 3 : jego.MAKE3()
					End Select
				End If
			End If

			' Runs for every row, whatever its date.
			jego.F최종입고일()
			DR = Nothing
		Next


		Dim st월초기준 As String = util.drLEFT(MDAY1, 5)
		If is자산평가 Then
			For i As Integer = 0 To fpX.fpS.RowCount - 1
				JEGODAY_RESET(i)

				jego.itemcode = fpX.fpS.Cells(i, fpX.pos("품목", True)).Value
				' Both values start from the first day of the MDAY1 month; the start value uses ET
				' with mode 2, the end value ET + ST with mode 1.
				Dim stGum As Decimal = SUNIB.SUNIBF(mSUNIB, jego.itemcode, st월초기준 & "01", ET, 2)
				Dim etGum As Decimal = SUNIB.SUNIBF(mSUNIB, jego.itemcode, st월초기준 & "01", ET + ST, 1)

				SUMST += stGum
				SUMEN += etGum

			Next
		End If

	End Sub

	''' <summary>
	''' Keeps only rows that pass JEGODAY_IS제품, copying them upward in order, then trims RowCount;
	''' for example, if rows 0 and 2 of 3 pass, row 2 moves to row 1 and RowCount becomes 2.
	''' </summary>
	Private Sub JEGODAY_RESET()
		Dim j As Integer = -1
		For i As Integer = 0 To fpX.fpS.RowCount - 1
			FromI = FromI + 1

			If JEGODAY_IS제품(i) Then
				j = j + 1
				If j <> i Then
					For n As Integer = 0 To fpX.fpS.ColumnCount - 1
						fpX.fpS.Cells(j, n).Value = fpX.fpS.Cells(i, n).Value
					Next
				End If
			End If

		Next
		fpX.fpS.RowCount = j + 1
	End Sub

End Class
