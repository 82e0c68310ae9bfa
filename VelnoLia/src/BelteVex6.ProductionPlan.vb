' Builds a production-plan grid on the print form angz for a span of months or of days. It first
' collects period labels into angg, then defines five fixed fields, a quantity and an amount
' column per period and a closing pair of total columns under a three-row header. It then fills
' angz.fpS from a query whose text depends on the option buttons, adds row totals and grand
' totals, and shows the form. angc, angd, anhj and dt1 must be set before the call, and nothing
' here clears angg before labels are appended.
#Region "imports"
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
#End Region

Partial Public Class BelteVex6
	Inherits System.Windows.Forms.Form
#Region "변수"
	''' <summary>
	''' Range start and end as date text; their year parts pick the query years, and in 연별 mode they
	''' pass through FIRSTDAY and ENDDAY first.
	''' </summary>
	Dim angc As String
	Dim angd As String
	''' <summary>
	''' Period labels, one per column pair; its length sets the column count.
	''' </summary>
	Dim angg() As String
	''' <summary>
	''' Year and month counters of the 연별 loop; angk wraps from 12 to 1 while angj steps up.
	''' </summary>
	Dim angj As Integer
	Dim angk As Integer
	Dim angl As String
	''' <summary>
	''' Query result: columns 0 to 4 feed the fixed fields, and columns from 6 on alternate between
	''' quantity (even) and amount (odd).
	''' </summary>
	Dim angm As DataTable
	Dim angz As frmPRINT
	''' <summary>
	''' Text spliced into the middle of the query.
	''' </summary>
	Dim anhj As String
#End Region

#Region " Form Designer  "
#End Region

	Private Sub 생산계획()
		'거래처만 있을때 : 거래처번호, 관리처리사명, 품목명, 수량단가금액
		'거래처에 월과 연도를 한개씩만 추가한후 나머지데이타는 PIVOT TABLE로 처리함.
		'(거래처번호, 해당년월, 관리처리사명, 품목명, 수량단가금액)의 테이블에서
		'검색기준의 년월 시작부터 칼럼을 추가한다.
		Dim da As OleDbDataAdapter
		Dim con As OleDbConnection
		Dim Lp월 As Date

		' Leaves before anything is built when this check returns False.
		If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(17608) = False Then Exit Sub
		If rd연별.Checked = True Then
			angz.c환경폭디폴트 = "15,8" & util.REPL("6.5", 12)
			angc = util.FIRSTDAY(angc)
			angd = util.ENDDAY(angd)

			angj = util.nYY4(angc)   '시작년도에서
			angk = CInt(Val(util.SUBS(angc, 4, 2))) '월
			' Labels are compared as text with the first five characters of angd, so the
			' zero-padded month keeps the order right; starting in month 11 and ending in month 2
			' of the next year gives four labels: 11, 12, then 1 and 2 of the following year.
			Do
				angl = util.cYY4(angj) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289122) & util.STRZERO(angk, 2)
				If angl > util.drLEFT(angd, 5) Then Exit Do
				util.arrStrADD(angg, angl)
				' Both statements after Then belong to the single-line If, so the year steps only
				' when the month wraps.
				angk = angk + 1 : If angk > 12 Then angj += 1 : angk = 1
			Loop
		ElseIf rd월별.Checked = True Then
			angz.c환경폭디폴트 = "15,8" & util.REPL("2.8", 31)
			Lp월 = dt1.Value
			' Adds one label per day from dt1 and stops only when the year passes angd's year, so
			' the days run through the end of that year.
			Do
				mDate = util.DTOC(Lp월, False, 0)
				If util.YEAR4(mDate) > util.YEAR4(angd) Then Exit Do
				util.arrStrADD(angg, mDate)
				Lp월 = Lp월.AddDays(1)
			Loop
		End If


		angz.Text = Me.Text
		angz.Title = angz.Text
		angz.c환경폰트디폴트 = util.ASPACE("굴림체", 20) & ",10"
		angz.fpS.ColumnHeaderRowCount = 3
		' Five fixed fields, two per period and two totals: twelve periods give 5 + 24 + 2 = 31
		' columns.
		angz.fpS.ColumnCount = 5 + angg.Length * 2 + 2
		ReDim angz.spFIELD(angz.fpS.ColumnCount - 1, 2)
		angz.spFIELD(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289220)
		angz.spFIELD(1, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289228)
		angz.spFIELD(2, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289236)
		angz.spFIELD(3, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289244)
		angz.spFIELD(4, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289252)
		angz.fpS.ColumnHeader.Cells(0, 0).Text = Me.Text
		angz.fpS.ColumnHeader.Cells(0, 0).HorizontalAlignment = CellHorizontalAlignment.Left
		angz.fpS.ColumnHeader.Cells(0, 0).ColumnSpan = angz.fpS.ColumnCount
		angz.fpS.ColumnHeader.Cells.Get(1, 4).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289260)
		angz.fpS.ColumnHeader.Cells.Get(2, 4).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289268)

		' Headers of fields 0 to 3 span header rows 1 and 2, while field 4 gets separate texts in
		' those rows.
		For i As Integer = 0 To 3
			angz.fpS.ColumnHeader.Cells(1, i).Text = angz.spFIELD(i, 0)
			angz.fpS.ColumnHeader.Cells(1, i).RowSpan = 2
		Next
		For i As Integer = 0 To 2
			For j As Integer = 1 To 2
				angz.spFIELD(i, j) = ""
			Next
		Next
		angz.spFIELD(3, 1) = config.xxPICPR
		angz.spFIELD(3, 2) = ""
		angz.spFIELD(4, 1) = config.xxPICEA
		angz.spFIELD(4, 2) = "#0"
		Dim m열번호 As Integer = 4
		' Each period takes two adjacent fields: quantity with xxPICEA, then amount with xxPICGUM.
		' The label's year sits in header row 1 over both, and row 2 names each half.
		For i As Integer = 0 To angg.Length - 1
			m열번호 += 1
			angz.spFIELD(m열번호, 0) = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289286), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289294)) & angg(i)
			angz.spFIELD(m열번호, 1) = config.xxPICEA
			angz.spFIELD(m열번호, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289302)
			angz.fpS.ColumnHeader.Cells.Get(1, m열번호).Text = util.YEAR4(angg(i))
			angz.fpS.ColumnHeader.Cells.Get(1, m열번호).ColumnSpan = 2
			angz.fpS.ColumnHeader.Cells.Get(2, m열번호).Text = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289312), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289320))
			m열번호 += 1
			angz.spFIELD(m열번호, 0) = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289328), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289336)) & angg(i)
			angz.spFIELD(m열번호, 1) = config.xxPICGUM
			angz.spFIELD(m열번호, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289344)
			angz.fpS.ColumnHeader.Cells.Get(2, m열번호).Text = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289354), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289362))
		Next
		' The closing pair holds the row totals in the same quantity-then-amount order.
		m열번호 += 1
		angz.spFIELD(m열번호, 0) = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289370), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289378)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289386)
		angz.spFIELD(m열번호, 1) = config.xxPICEA
		angz.spFIELD(m열번호, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289394)
		angz.fpS.ColumnHeader.Cells.Get(1, m열번호).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289404)
		angz.fpS.ColumnHeader.Cells.Get(1, m열번호).ColumnSpan = 2
		angz.fpS.ColumnHeader.Cells.Get(2, m열번호).Text = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289412), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289420))
		m열번호 += 1
		angz.spFIELD(m열번호, 0) = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289428), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289436)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289444)
		angz.spFIELD(m열번호, 1) = config.xxPICGUM
		angz.spFIELD(m열번호, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289452)
		angz.fpS.ColumnHeader.Cells.Get(2, m열번호).Text = util.StrIF(rd영업플생산.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289462), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289470))

		angz.spEXTEND = New String(-1, -1) {}
		angz.fp정의(False, False)


		Dim SSQL As String
		SSQL = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3289478) & util.YEAR4(angc) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290244) & util.YEAR4(angd) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290286)
		SSQL += util.StrIF(rd거래처.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290322), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290330)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290338) & anhj & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290382)
		SSQL += util.StrIF(rd연별.Checked, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290480), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290488)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3290496)
		' With 영업플생산 checked, the assembled text is discarded and anib supplies the whole query.
		If rd영업플생산.Checked = True Then SSQL = anib()
		con = New OleDbConnection(config.ConnStr)
		da = New OleDbDataAdapter(SSQL, con)
		angm = New DataTable
		da.Fill(angm)
		' With no rows, a message is shown and the method leaves without showing angz.
		If angm.Rows.Count = 0 Then MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299092)) : Exit Sub
		angz.fpS.RowCount = angm.Rows.Count
		For i As Integer = 0 To angm.Rows.Count - 1
			For j As Integer = 0 To 2
				angz.fpS.Cells.Get(i, j).Text = CStr(angm.Rows(i)(j))
			Next
			angz.fpS.Cells.Get(i, 3).Text = util.TRA(CDec(angm.Rows(i)(3)), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299110), -1, -1)
			angz.fpS.Cells.Get(i, 4).Text = util.TRA(CDec(angm.Rows(i)(4)), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299116), -1, -1)
			Dim 합계 As Decimal = 0
			Dim 합계1 As Decimal = 0
			' Result columns from 6 on land one column to the left in the grid, so result column 5
			' is never shown. Column 6 becomes grid column 5, the first quantity, and column 7
			' becomes grid column 6, its amount; even columns add to 합계 and odd ones to 합계1.
			For j As Integer = 6 To angm.Columns.Count - 1 Step 1
				If util.drMOD(j, 2) = 0 Then
					angz.fpS.Cells.Get(i, j - 1).Text = util.TRA(CDec(angm.Rows(i)(j)), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299122), -1, -1)
					합계 += angm.Rows(i)(j)
				Else
					angz.fpS.Cells.Get(i, j - 1).Text = util.TRG(CDec(angm.Rows(i)(j)), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299128))
					합계1 += angm.Rows(i)(j)
				End If
			Next
			' Row totals go into the last two grid columns only when 영업플생산 is unchecked.
			If rd영업플생산.Checked = False Then
				angz.fpS.Cells.Get(i, angz.fpS.ColumnCount - 2).Text = util.TRA(합계, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299134), -1, -1)
				angz.fpS.Cells.Get(i, angz.fpS.ColumnCount - 1).Text = util.TRG(합계1, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299140))
			End If
		Next
		angz.P합계표시(False, False, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299146), 0, False, 1, False)
		' angz becomes an MDI child of the main form only when this setting reads 0.
		If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299154), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3299170), "") = 0 Then
			angz.MdiParent = config.n메인폼
		End If
		angz.Show()
	End Sub

End Class
