Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class JEGODAY
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Raised once per grid row by every report method and never reset here, so it keeps counting
	''' across calls.
	''' </summary>
	Dim ind As Integer
	''' <summary>
	''' Passed to SUNIB.SUNIBF with the opening quantity, while INIBL goes with the closing
	''' quantity.
	''' </summary>
	Dim 창고 As String
	Dim INIBL As String
	''' <summary>
	''' Class-level stock figures for the current row; the report loops only read them after
	''' STOM창고읽기 and STOM품목읽기 run, so those two calls must come first for each row.
	''' </summary>
	Dim 전월재고수량 As Decimal
	Dim 기간증감수량 As Decimal
	Dim 기말재고수량 As Decimal
	Dim 실재고수량 As Decimal
	Dim 부수량4 As Decimal
	Dim 부수량5 As Decimal
	Dim 부수량1 As Decimal
	Dim 부수량2 As Decimal
	Dim 부수량3 As Decimal
	Dim 전월마감차액 As Decimal
	Dim 전월재고액 As Decimal
	''' <summary>
	''' Divisor for every box column; a value of zero or less gives zero boxes instead of dividing.
	''' </summary>
	Dim 박스입수 As Decimal
	Dim 전월평가금액 As Decimal
	Dim 전월평가차감액 As Decimal
	Dim 기말평가금액 As Decimal
	Dim 기말평가차감액 As Decimal
	''' <summary>
	''' The eight period movement fields sum into inbound (매입, 불량입고, 기타입고, 인수) and outbound (매출, 인계,
	''' 불량출고, 기타출고) totals.
	''' </summary>
	Dim 기간매입수량 As Decimal
	Dim 기간매출수량 As Decimal
	Dim 기간불량출고수량 As Decimal
	Dim 기간기타출고수량 As Decimal
	Dim 기간인계수량 As Decimal
	Dim 기간인수수량 As Decimal
	Dim 기간불량입고수량 As Decimal
	Dim 기간기타입고수량 As Decimal
	''' <summary>
	''' Parsed by Util.drVAL into the factor used for the converted quantity columns.
	''' </summary>
	Dim 단위 As String
	''' <summary>
	''' Subtracted from 전월마감차액 only when 마감조정구분 is 1.
	''' </summary>
	Dim 마감조정액 As Decimal
	Dim 마감조정구분 As Integer
	''' <summary>
	''' Handed unchanged to every SUNIB.SUNIBF valuation call.
	''' </summary>
	Dim sc As CSUNIB
	''' <summary>
	''' Owns the print grid fpS; pos maps a column key to its column index for every cell written.
	''' </summary>
	Dim fBatchForm As frmPRINT

    ''' <summary>
    ''' Fills each row with opening, inbound, outbound, closing and actual stock, then amount
    ''' columns, all formatted as text.
    ''' </summary>
    Private Sub 재고올림기간(ByVal cn As System.Data.OleDb.OleDbConnection)
        Dim i As Integer, row As Integer
        Dim l_기말수량 As Decimal
        Dim l_기간매입금액 As Decimal
        Dim l_기말금액 As Decimal
        Dim l_전월재고금액 As Decimal
        Dim l_마감차액 As Decimal
        Dim l_실평가금액 As Decimal

        For i = 0 To (fBatchForm.fpS.RowCount - 1)

            ind = ind + 1
            Call STOM창고읽기(i)
            Call STOM품목읽기(i)

            ' The INIBL cell's Value is converted implicitly to Integer under Option Strict Off
            ' and passed as the row argument to SUNIBF.
            row = fBatchForm.fpS.Cells(i, fBatchForm.pos("INIBL", True)).Value


            ' Only under work mode 20 is the closing quantity rebuilt from opening quantity and
            ' period change through MainUt.nJI_UP; otherwise the stored closing quantity is used.
            If (config.cfgFWORK = 20) Then
                기말재고수량 = MainUt.nJI_UP(전월재고수량, 기간증감수량, "*^@%!@#")
            End If

            ' These locals are declared outside the loop and set only here, so with the box clear
            ' they stay zero for every row.
            If (ck재고금액평가.Checked = True) Then
                ' Mode 36 takes stored valuations net of deductions: 전월평가금액 1,000 less 전월평가차감액 100
                ' gives 900.
                If config.cfgFWORK = 36 Then
                    l_전월재고금액 = 전월평가금액 - 전월평가차감액
                    l_실평가금액 = 기말평가금액 - 기말평가차감액
                Else
                    ' Mode "2" values the opening quantity against 창고 and mode "1" the closing
                    ' quantity against INIBL.
                    l_전월재고금액 = SUNIB.SUNIBF(sc, row, 창고, 전월재고수량, "2")
                    l_실평가금액 = SUNIB.SUNIBF(sc, row, INIBL, 기말재고수량, "1")
                End If
            End If

            If config.cfgFWORK = 20 Then
                l_기간매입금액 = MainUt.nJI_UP(기간매입수량 + 기간불량입고수량 + 기간기타입고수량, 기간인수수량, "SMSMGKD!@#")
                l_기말금액 = MainUt.nJI_UP(기간매출수량, 기간인계수량, "GMLEKDQJ")
                l_기말금액 = MainUt.nJI_UP(l_기말금액, 기간불량출고수량 + 기간기타출고수량, "기456준프프")
            Else
                ' Despite the name this is a quantity sum: 매입 10, 불량입고 1, 기타입고 2 and 인수 3 give 16.
                l_기간매입금액 = 기간매입수량 + 기간불량입고수량 + 기간기타입고수량 + 기간인수수량
                l_기말금액 = 기간매출수량 + 기간인계수량 + 기간불량출고수량 + 기간기타출고수량
            End If

            ' Example: 전월마감차액 500, opening amount 900, 전월재고액 200 and actual valuation 1,000 give
            ' 500 - (900 + 200 - 1,000) = 400.
            If (ck재고금액평가.Checked <> True) Or (전월마감차액 = 0) Then
                l_마감차액 = 0
            Else
                l_마감차액 = 전월마감차액 - (l_전월재고금액 + 전월재고액 - l_실평가금액)
            End If

            ' Feeds SJGMA4: 전월마감차액 500 with 마감조정액 50 and 구분 1 gives 450; any other 구분 leaves 500.
            If 마감조정구분 = 1 Then
                l_기말수량 = 전월마감차액 - 마감조정액
            Else
                l_기말수량 = 전월마감차액
            End If

            If (ck관리코드출력.Checked = True) Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("CUSTGR", True)).Text = fBatchForm.fpS.Cells(i, fBatchForm.pos("CODE1", True)).Text
            Else
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SCODE", True)).Text = Util.drSTR(fBatchForm.fpS.Cells(i, fBatchForm.pos("CUSTCD2", True)).Text, 7)
            End If

            ' Quantities go through Util.TRA with the xxPICEA picture, and amounts below through
            ' Util.TRG with xxPICGUM.
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB", True)).Text = Util.TRA(전월재고수량, config.xxPICEA, "", -1, -1)

            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB1", True)).Text = Util.TRA(l_기간매입금액, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB2", True)).Text = Util.TRA(l_기말금액, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB3", True)).Text = Util.TRA(기말재고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("BNIP", True)).Text = Util.TRA(실재고수량, config.xxPICEA, "", -1, -1)

            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA1", True)).Text = Util.TRG(l_전월재고금액, config.xxPICGUM, "")
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA2", True)).Text = Util.TRG(l_실평가금액, config.xxPICGUM, "")
            ' Valuation change is closing minus opening, so 1,000 against 900 shows 100.
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA3", True)).Text = Util.TRG((l_실평가금액 - l_전월재고금액), config.xxPICGUM, "")

            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA4", True)).Text = Util.TRG(l_기말수량, config.xxPICGUM, "")
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA5", True)).Text = Util.TRG(전월재고액, config.xxPICGUM, "")
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA6", True)).Text = Util.TRG(l_마감차액, config.xxPICGUM, "")


            ' Runs after the writes, so SJGMA1 to SJGMA3 end blank while SJGMA4 to SJGMA6 keep
            ' their values.
            If Not (ck재고금액평가.Checked = True) Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA1", True)).Text = ""
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA2", True)).Text = ""
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA3", True)).Text = ""
            End If

        Next
    End Sub


    ''' <summary>
    ''' Converts each row's opening, inbound, outbound, change and closing quantities into scaled
    ''' and box figures alongside the raw counts.
    ''' </summary>
    Private Sub 재고조회(ByVal cn As System.Data.OleDb.OleDbConnection)
        Dim l_전월환산 As Decimal
        Dim l_전월박스 As Decimal
        Dim l_기말환산 As Decimal
        Dim l_기말박스 As Decimal
        Dim 재고단위 As Decimal
        Dim i As Integer
        Dim l_출고수량 As Decimal
        Dim l_출고환산 As Decimal
        Dim l_출고박스 As Decimal
        Dim l_입고수량 As Decimal
        Dim l_입고환산 As Decimal
        Dim l_입고박스 As Decimal
        Dim l_증감환산 As Decimal
        Dim l_증감박스 As Decimal

        For i = 0 To (fBatchForm.fpS.RowCount - 1)
            ind = ind + 1
            Call STOM창고읽기(i)
            Call STOM품목읽기(i)

            l_입고수량 = 기간매입수량 + 기간불량입고수량 + 기간기타입고수량 + 기간인수수량
            l_출고수량 = 기간매출수량 + 기간인계수량 + 기간불량출고수량 + 기간기타출고수량
            재고단위 = Util.drVAL(단위, True)
            ' One branch multiplies by 재고단위 directly, the other also divides by 1000; 50 units
            ' with 재고단위 20 give 1,000 or 1.
            If Util.drAT("", 단위.ToUpper, False) > 0 Then
                l_전월환산 = 전월재고수량 * 재고단위
                l_입고환산 = l_입고수량 * 재고단위
                l_출고환산 = l_출고수량 * 재고단위
                l_증감환산 = 기간증감수량 * 재고단위
                l_기말환산 = 기말재고수량 * 재고단위
            Else
                l_전월환산 = 전월재고수량 * 재고단위 / 1000
                l_입고환산 = l_입고수량 * 재고단위 / 1000
                l_출고환산 = l_출고수량 * 재고단위 / 1000
                l_증감환산 = 기간증감수량 * 재고단위 / 1000
                l_기말환산 = 기말재고수량 * 재고단위 / 1000
            End If

            ' Example: opening 120 with 박스입수 12 gives 10 boxes; 25 gives 2.0833 since Decimal
            ' division keeps the fraction.
            If 박스입수 > 0 Then
                l_전월박스 = 전월재고수량 / 박스입수
                l_입고박스 = l_입고수량 / 박스입수
                l_출고박스 = l_출고수량 / 박스입수
                l_증감박스 = 기간증감수량 / 박스입수
                l_기말박스 = 기말재고수량 / 박스입수
            Else
                l_전월박스 = 0#
                l_입고박스 = 0#
                l_출고박스 = 0#
                l_증감박스 = 0#
                l_기말박스 = 0#
            End If
            If (ck관리코드출력.Checked = True) Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("CUSTGR", True)).Text = fBatchForm.fpS.Cells(i, fBatchForm.pos("CODE1", True)).Text
            Else
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SCODE", True)).Text = Util.drSTR(fBatchForm.fpS.Cells(i, fBatchForm.pos("CUSTCD2", True)).Text, 7)
            End If
            ' HB copies the BNIP cell's existing text before BNIP is overwritten with the inbound
            ' converted figure, so these two writes must stay in this order.
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB", True)).Text = Util.TRA(fBatchForm.fpS.Cells(i, fBatchForm.pos("BNIP", True)).Text, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB1", True)).Text = Util.TRA( _
                            l_전월환산, "", "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB2", True)).Text = Util.TRA(l_전월박스, config.xxPIC박스, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB3", True)).Text = Util.TRA( _
                            전월재고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("BNIP", True)).Text = Util.TRA(l_입고환산, "", "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("YANG", True)).Text = Util.TRA(l_입고박스, config.xxPIC박스, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_입고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_출고환산, "", "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_출고박스, config.xxPIC박스, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_출고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_증감환산, "", "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_증감박스, config.xxPIC박스, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(기간증감수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_기말환산, "", "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(l_기말박스, config.xxPIC박스, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(기말재고수량, config.xxPICEA, "", -1, -1)
            ' The five 부수량 columns are written only when cfgFJUNINP5 is 5, all in the box picture.
            If config.cfgFJUNINP5 = 5 Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(부수량1, config.xxPIC박스, "", -1, -1)
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(부수량2, config.xxPIC박스, "", -1, -1)
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(부수량3, config.xxPIC박스, "", -1, -1)
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(부수량4, config.xxPIC박스, "", -1, -1)
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(부수량5, config.xxPIC박스, "", -1, -1)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Shows quantities with opening and closing valuations and the closing difference, optionally
    ''' reformatting cells by setting.
    ''' </summary>
    Private Sub 재고과부족조회(ByVal cn As System.Data.OleDb.OleDbConnection)
        Dim 설정값1 As Integer, 설정값2 As Integer, 설정값3 As Integer
        Dim i As Integer, row As Integer
        Dim l_출고수량 As Decimal
        Dim l_마감차액 As Decimal
        Dim l_입고수량 As Decimal
        Dim l_전월재고금액 As Decimal
        Dim l_실평가금액 As Decimal

        설정값1 = CInt(Util.cfg숫자("", "", ""))
        설정값2 = CInt(Util.cfg숫자("", "", ""))
        설정값3 = CInt(Util.cfg숫자("", "", ""))

        For i = 0 To (fBatchForm.fpS.RowCount - 1)
            ind = ind + 1

            Call STOM창고읽기(i)
            Call STOM품목읽기(i)

            row = fBatchForm.fpS.Cells(i, fBatchForm.pos("INIBL", True)).Value
            ' This shared config value is cleared on every row before the valuation calls.
            config.pubMAEIB_CUST = 0


            ' Unlike 재고올림기간 there is no mode 36 branch; valuation always goes through SUNIBF.
            If (ck재고금액평가.Checked = True) Then
                l_전월재고금액 = SUNIB.SUNIBF(sc, row, 창고, 전월재고수량, "2")
                l_실평가금액 = SUNIB.SUNIBF(sc, row, INIBL, 기말재고수량, "1")
            End If

            l_입고수량 = 기간매입수량 + 기간불량입고수량 + 기간기타입고수량 + 기간인수수량

            l_출고수량 = 기간매출수량 + 기간인계수량 + 기간불량출고수량 + 기간기타출고수량

            If (ck관리코드출력.Checked = True) Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("CUSTGR", True)).Text = fBatchForm.fpS.Cells(i, fBatchForm.pos("CODE1", True)).Text
            Else
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SCODE", True)).Text = Util.drSTR(fBatchForm.fpS.Cells(i, fBatchForm.pos("CUSTCD2", True)).Text, 7)
            End If

            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB", True)).Text = Util.TRA(전월재고수량, config.xxPICEA, "", -1, -1)

            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB1", True)).Text = Util.TRA(l_입고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB2", True)).Text = Util.TRA(l_출고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("HB3", True)).Text = Util.TRA(기말재고수량, config.xxPICEA, "", -1, -1)
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA1", True)).Text = Util.TRG(l_전월재고금액, config.xxPICGUM, "")
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA2", True)).Text = Util.TRG(l_실평가금액, config.xxPICGUM, "")

            ' Each setting read before the loop, when zero, reformats a cell's own text with the
            ' xxPICPR picture; the first also needs a further setting that is read again on every
            ' row.
            If 설정값1 = 0 AndAlso Util.cfg숫자("", "", "") = 0 Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text, config.xxPICPR, "", -1, -1)
            End If
            If 설정값2 = 0 Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text, config.xxPICPR, "", -1, -1)
            End If
            If 설정값3 = 0 Then
                fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text = Util.TRA(fBatchForm.fpS.Cells(i, fBatchForm.pos("", True)).Text, config.xxPICPR, "", -1, -1)
            End If

            ' Not binds tighter than Or, so the difference is zero when the box is clear or 전월마감차액
            ' is zero.
            If Not (ck재고금액평가.Checked = True) Or (전월마감차액 = 0) Then
                l_마감차액 = 0
            Else
                l_마감차액 = 전월마감차액 - (l_전월재고금액 + 전월재고액 - l_실평가금액)
            End If
            ' Here SJGMA3 carries the closing difference, not the valuation change that 재고올림기간
            ' puts there.
            fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA3", True)).Text = Util.TRG(l_마감차액, config.xxPICGUM, "")

            If Not (ck재고금액평가.Checked = True) Then

                fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA1", True)).Text = ""
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA2", True)).Text = ""
                fBatchForm.fpS.Cells(i, fBatchForm.pos("SJGMA3", True)).Text = ""
            End If
        Next
        ' Set once after all rows, retitling the column that now holds the closing difference.
        fBatchForm.fpS.ColumnHeader.Cells(0, fBatchForm.pos("SJGMA3", True)).Text = config.cfgFPHANG1
    End Sub


End Class
