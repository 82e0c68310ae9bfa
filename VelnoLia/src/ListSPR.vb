Imports System.Drawing.Printing
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Prints one data row of shtData per page: OnBeginPrint measures the layout once per print run,
''' then each OnPrintPage call fills the two form sheets from that row and draws them, one copy
''' above the other, with a stamp on each copy.
''' </summary>
Public Class ListSPR : Inherits PrintDocument

    Public f As fp유틸
    ''' <summary>
    ''' Holds (row, column) pairs of form cells that take data; the same list drives both the
    ''' per-page clearing and the copy from shtTop to shtBottom, so a cell left out of it keeps its
    ''' value on the lower copy.
    ''' </summary>
    Public al입력위치 As ArrayList


    Public nOutMargV As Double '상단 마진
    Public nOutMargH As Double '양측 마진
    Public nOutMargB As Double '하단 마진

    ''' <summary>
    ''' Layout unit in pixels, set in OnBeginPrint; every horizontal offset on the page is a
    ''' multiple of it.
    ''' </summary>
    Public nCharH As Decimal    '한글자의 폭
    Public nCharV As Decimal    '한글자의 높이

    Dim shtData As FarPoint.Win.Spread.SheetView
    Dim sprTop, sprBottom As FarPoint.Win.Spread.FpSpread
    Dim shtTop, shtBottom As FarPoint.Win.Spread.SheetView

    Dim nAmount As Decimal
    Dim nTax As Decimal
    Dim fntNormal As Font
    Dim fntTitle As Font
    Dim brText As SolidBrush
    ''' <summary>
    ''' nColSum and nRowSum are the printed width and height of one copy, shared by both copies'
    ''' rectangles; nTopAdd shifts both copies down.
    ''' </summary>
    Dim nColSum, nRowSum, nTopAdd, nLeftAdd, nBottomAdd As Integer '각각 ROW COL 합
    Dim imgStamp As Image

    ''' <summary>
    ''' pData holds one form's data per row; pTop and pBottom are the upper and lower copies of the
    ''' form (their first sheets are filled per page). The fonts follow the upper form's font.
    ''' </summary>
    Public Sub New(ByVal pData As FarPoint.Win.Spread.SheetView, ByVal pTop As FarPoint.Win.Spread.FpSpread, ByVal pBottom As FarPoint.Win.Spread.FpSpread)
        MyBase.New()
        shtData = pData
        sprTop = pTop
        sprBottom = pBottom
        shtTop = sprTop.Sheets(0)
        shtBottom = sprBottom.Sheets(0)
        fntNormal = New Font(sprTop.Font.FontFamily, 10, FontStyle.Regular)
        fntTitle = New Font(sprTop.Font.FontFamily, 9, FontStyle.Regular)
        brText = New SolidBrush(Color.Black)
    End Sub


    ''' <summary>
    ''' Runs once before the first page, so changing the paper, fntNormal or shtTop's sizes after
    ''' printing starts has no effect on this run; fntNormal and shtTop must be assigned before
    ''' printing.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)
        Dim paperHeight As Integer = MyBase.DefaultPageSettings.PaperSize.Height
        Dim paperWidth As Integer = MyBase.DefaultPageSettings.PaperSize.Width
        Dim i As Integer
        ' Paper sizes are in hundredths of an inch, so one vertical unit is a hundredth of the
        ' paper height, e.g. 1169 / 100 = 11.69 for A4.
        nCharV = paperHeight / 100
        ' A 10 pt fntNormal gives 10 * 0.74 = 7.4 per horizontal unit.
        nCharH = fntNormal.Size * 0.74
        ' The width gets 10% extra beyond the zoomed column total: columns summing to 600 at zoom
        ' 0.8 give 600 * 0.8 * 1.1 = 528, rounded on assignment to Integer.
        nColSum = 0 : For i = 0 To shtTop.ColumnCount - 1 : nColSum += shtTop.Columns(i).Width : Next i : nColSum *= shtTop.PrintInfo.ZoomFactor * 1.1
        ' Height is the zoomed row total with no extra margin, e.g. rows summing to 500 at zoom
        ' 0.8 give 400.
        nRowSum = 0 : For i = 0 To shtTop.RowCount - 1 : nRowSum += shtTop.Rows(i).Height : Next i : nRowSum *= shtTop.PrintInfo.ZoomFactor
    End Sub
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        MyBase.OnPrintPage(e)
        Dim top As Integer = e.PageBounds.Y + nTopAdd + nOutMargV

        ' Config.Page is a shared counter that advances on every call and skips ahead to PageStart,
        ' so it always equals the data row number plus one.
        Config.Page += 1
        If Config.Page < Config.PageStart Then Config.Page = Config.PageStart

        ' The copies start 15 units from the left edge, e.g. 15 * 7.4 = 111 pixels with a 10 pt
        ' font, leaving room for the vertical labels drawn at x = 0.
        Dim tX As Integer = e.PageBounds.X + nCharH * 15
        Dim tY As Integer = top + nCharV * 0
        Dim W As Integer = nColSum
        Dim H As Integer = nRowSum

        ' The lower copy starts 5 units below the end of the upper copy; the divider is drawn at 2
        ' units, inside that gap.
        Dim bY As Integer = tY + H + nCharV * 5
        ' Each stamp sits 46 units right of the copy's left edge and 8 units below that copy's
        ' top, so both stamps keep the same place on their copy; with 7.4 that is 340 pixels
        ' across.
        Dim bX As Integer = tX + nCharH * 46
        Dim tY1 As Integer = tY + nCharV * 8
        Dim bY1 As Integer = bY + nCharV * 8

        Dim rect As New Rectangle(tX, tY, W, H)
        Dim rect_b As New Rectangle(tX, bY, W, H)
        Dim rect_s1 As New Rectangle(bX, tY1, 35, 35)   '도장
        Dim rect_s2 As New Rectangle(bX, bY1, 35, 35)   '도장

        ' With nothing to print, the counter is reset so the next print run starts again from page
        ' 1.
        If Config.TotalPage = 0 Then Config.Page = 0 : e.HasMorePages = False : Exit Sub


        ' Pages before PageStart are skipped by the counter above.
        If Config.Page <= Config.PageEnd Then
            ' DirectionVertical turns the two labels on their side in the left margin, one beside
            ' each copy.
            Dim sf As New StringFormat(StringFormatFlags.DirectionVertical)
            e.Graphics.DrawString("사 업 주 ", fntTitle, Brushes.Black, 0, tY, sf)
            e.Graphics.DrawString("사업자등록번호", fntTitle, Brushes.Black, 0, bY, sf)
            ' A rule of U+2500 characters drawn 2 units below the upper copy, between the two
            ' copies.
            e.Graphics.DrawString(REPL(ChrW(&H2500), 140), fntNormal, Brushes.Black, 0, tY + H + nCharV * 2)


            ' The counter is one-based and data rows are zero-based, so page 1 prints row 0.
            Dim kk As Integer = Config.Page - 1
            Call PageUserDraw(kk)
            ' Must follow PageUserDraw: User_Draw picks its layout from nTax, which PageUserDraw
            ' sets from the current row.
            Call User_Draw()
            ' Renders page 1 of sheet 0 of each spread into its rectangle; both rectangles share
            ' width W and height H.
            sprTop.OwnerPrintDraw(e.Graphics, rect, 0, 1)
            sprBottom.OwnerPrintDraw(e.Graphics, rect_b, 0, 1)

            If imgStamp IsNot Nothing Then e.Graphics.DrawImage(imgStamp, rect_s1) : e.Graphics.DrawImage(imgStamp, rect_s2)
        End If

        ' Stops at whichever comes first, the last data row or the end of the range, and resets
        ' the counter so a later print run starts again from row 0.
        If Config.Page >= Config.TotalPage Or Config.Page >= Config.PageEnd Then
            Config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub

#Region "PAGE"
    Private Sub PageLastDraw()
    End Sub

    ''' <summary>
    ''' Fills shtTop from data row i, then copies every input cell to shtBottom, so both copies show
    ''' the same values; the data columns are found through f.pos with a numeric code.
    ''' </summary>
    Private Sub PageUserDraw(ByVal i As Integer)
        ' Clears the previous page's values first, because several cells below are written only on
        ' some rows (item dates, tax digits, the tax-type cell).
        Call 입력위치배열
        nAmount = drVAL(shtData.Cells(i, f.pos("98", True, True)).Text, True)      ' 금액
        nTax = drVAL(shtData.Cells(i, f.pos("99", True, True)).Text, True)       ' 부가세
        shtTop.Cells(1, 26).Text = shtData.Cells(i, f.pos("1089", True, True)).Text
        shtTop.Cells(1, 29).Text = shtData.Cells(i, f.pos("1090", True, True)).Text

        Dim aa As String
        aa = shtData.Cells(i, f.pos("1117", True, True)).Text   '일련번호
        ' Puts the first six characters of the serial-number text one per cell in columns 26 to
        ' 31.
        For j As Integer = 26 To 31
            shtTop.Cells(2, j).Text = SUBS(aa, j - 25, 1)
        Next
        aa = shtData.Cells(i, f.pos("29", True, True)).Text  '사업자등록번호
        ' Spreads the registration number one character per cell over columns 20 to 31, so
        ' "123-45-67890" fills all twelve cells.
        For j As Integer = 1 To 12
            shtTop.Cells(3, j + 19).Text = SUBS(aa, j, 1)
        Next

        ' When the fourth character is not a hyphen, columns 30 and 31 are overwritten with
        ' two-character groups taken from positions 11–12 and 13–14 of the text.
        If SUBS(aa, 4, 1) <> "-" Then
            shtTop.Cells(3, 30).Text = SUBS(aa, 11, 2)
            shtTop.Cells(3, 31).Text = SUBS(aa, 13, 2)
        End If

        shtTop.Cells(5, 20).Text = shtData.Cells(i, f.pos("23", True, True)).Text    '사업자명(업체명)
        shtTop.Cells(5, 27).Text = shtData.Cells(i, f.pos("25", True, True)).Text    '대표자

        shtTop.Cells(7, 20).Text = shtData.Cells(i, f.pos("30", True, True)).Text   '사업장소재지
        shtTop.Cells(9, 20).Text = shtData.Cells(i, f.pos("1116", True, True)).Text   '업태.종목
        shtTop.Cells(9, 27).Text = shtData.Cells(i, f.pos("1115", True, True)).Text ' 전화번호

        Dim 년 As Date
        년 = CTOD(shtData.Cells(i, f.pos("1088", True, True)).Text)
        shtTop.Cells(13, 0).Text = 년.Year
        shtTop.Cells(13, 2).Text = 년.Month
        shtTop.Cells(13, 3).Text = 년.Day
        shtTop.Cells(19, 29).Text = shtData.Cells(i, f.pos("1091", True, True)).Text  '작성자


        ' The tax-type text goes to the cell that User_Draw's layout for this case uses: (12, 17)
        ' on a receipt, (12, 27) on a tax invoice.
        If nTax = 0 Then
            shtTop.Cells(12, 17).Text = shtData.Cells(i, f.pos("1066", True, True)).Text '과세구분(외손편에)
        Else
            shtTop.Cells(12, 27).Text = shtData.Cells(i, f.pos("1067", True, True)).Text '과세구분(외손편에)
        End If

        ' Four item lines, rows 15 to 18; each field code has the line number appended through
        ' PSTR.
        For j As Integer = 1 To 4
            ' Month and day are filled only when that line's "1110" field has text; otherwise they
            ' stay blank from the clearing step.
            If shtData.Cells(i, f.pos("1110" & PSTR(j), True, True)).Text <> "" Then
                년 = CTOD(shtData.Cells(i, f.pos("1106" & PSTR(j), True, True)).Text)
                shtTop.Cells(15 + j - 1, 0).Text = 년.Month
                shtTop.Cells(15 + j - 1, 1).Text = 년.Day
            End If
            shtTop.Cells(15 + j - 1, 2).Text = shtData.Cells(i, f.pos("1107" & PSTR(j), True, True)).Text
            shtTop.Cells(15 + j - 1, 8).Text = shtData.Cells(i, f.pos("1111" & PSTR(j), True, True)).Text
            shtTop.Cells(15 + j - 1, 11).Text = shtData.Cells(i, f.pos("1109" & PSTR(j), True, True)).Text
            shtTop.Cells(15 + j - 1, 14).Text = shtData.Cells(i, f.pos("1108" & PSTR(j), True, True)).Text
            shtTop.Cells(15 + j - 1, 19).Text = shtData.Cells(i, f.pos("1112" & PSTR(j), True, True)).Text

            ' A receipt fills only column 25, which User_Draw spans over 7 columns; a tax invoice
            ' fills columns 25 and 30, matching the 5 + 2 split User_Draw makes.
            If nTax = 0 Then
                shtTop.Cells(15 + j - 1, 25).Text = shtData.Cells(i, f.pos("1120" & PSTR(j), True, True)).Text
            Else
                shtTop.Cells(15 + j - 1, 25).Text = shtData.Cells(i, f.pos("1113" & PSTR(j), True, True)).Text
                shtTop.Cells(15 + j - 1, 30).Text = shtData.Cells(i, f.pos("1114" & PSTR(j), True, True)).Text
            End If
        Next


        For j As Integer = 1 To 4
            ' Reads four adjacent data columns, starting at the column f.pos gives for "1118",
            ' into cells 5, 10, 15 and 20 of row 20.
            shtTop.Cells(20, 5 * j).Text = shtData.Cells(i, f.pos("1118", True, True) + j - 1).Text
        Next j                        '월,일,품명,규격,수량,단가,공급가액,세액

        Dim aa1, aa2 As String
        Dim iTmp As Integer
        ' Fixed widths of 11 and 10 characters let the amount text go one character per cell, in
        ' columns 6–16 for the amount and 17–26 for the tax.
        aa1 = drSTR(nAmount, 11)    '금액
        aa2 = drSTR(nTax, 10)    '세액

        For j As Integer = 1 To 11  '850,000,000
            shtTop.Cells(13, 6 + j - 1).Text = SUBS(aa1, j, 1)
            If SUBS(aa1, j, 1) = " " Then iTmp += 1
        Next
        ' On a receipt the tax cells are left as cleared, since their area is merged for the
        ' tax-type text.
        If nTax <> 0 Then
            For j As Integer = 1 To 10  '850,000,000
                shtTop.Cells(13, 17 + j - 1).Text = SUBS(aa2, j, 1)
            Next
        End If

        shtTop.Cells(13, 4).Text = iTmp
        ' The printed total is the amount plus the tax, formatted through TRG with
        ' Config.xxPICGUM.
        shtTop.Cells(20, 0).Text = TRG(nAmount + nTax, Config.xxPICGUM)  '합계금액

        ' The top sheet is the source for both copies; any input cell is copied with whatever
        ' shtTop holds after the steps above.
        For j As Integer = 0 To al입력위치.Count - 1     'page1=>page0 여러장 출력시에
            shtBottom.Cells(al입력위치(j)(0), al입력위치(j)(1)).Text = shtTop.Cells(al입력위치(j)(0), al입력위치(j)(1)).Text

        Next
    End Sub
    ''' <summary>
    ''' Blanks the input cells before a row is filled. In rows 3 and 5–9, columns 20 and up are
    ''' cleared only on shtTop and lower columns only on shtBottom; every other input cell is
    ''' cleared on both sheets.
    ''' </summary>
    Private Sub 입력위치배열()
        For i As Integer = 0 To al입력위치.Count - 1
            Dim row, col As Integer
            row = al입력위치(i)(0)
            col = al입력위치(i)(1)

            If (row = 3) Or (row >= 5 And row <= 9) Then
                If col >= 20 Then
                    shtTop.Cells(row, col).Text = ""
                Else
                    shtBottom.Cells(row, col).Text = ""
                End If
            Else
                shtTop.Cells(row, col).Text = ""
                shtBottom.Cells(row, col).Text = ""
            End If
        Next
    End Sub
#End Region

#Region "User_Draw"
    ''' <summary>
    ''' Sets the form's title, borders and merges for the current row on both sheets; red borders go
    ''' on the supplier copy, blue on the buyer copy. Both branches run on every page and each one
    ''' sets the spans it needs, so receipts and tax invoices can follow each other in one print
    ''' run.
    ''' </summary>
    Private Sub User_Draw()
        ' A zero tax prints a receipt: the tax heading and the tax-type cell each become one wide
        ' block, and the remarks column spans 7 columns.
        If nTax = 0 Then
            shtTop.Cells(1, 0).Text = "영 수 증 (공급자 보관용)"

            shtBottom.Cells(1, 0).Text = "영 수 증 (공급받는자 보관용)"

            Dim Red As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                          New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                          New ComplexBorderSide(ComplexBorderSideStyle.DashDotDot, Color.Red), _
                                          New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red))
            Dim blue As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DashDotDot, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue))

            '	세액

            shtTop.Cells(11, 17).Border = Red
            shtTop.Cells(11, 17).ColumnSpan = 15
            shtTop.Cells(11, 17).Text = " 세 액"

            shtBottom.Cells(11, 17).Border = blue
            shtBottom.Cells(11, 17).ColumnSpan = 15
            shtBottom.Cells(11, 17).Text = " 세 액"

            shtTop.Cells(12, 17).Border = Red
            shtTop.Cells(12, 17).ForeColor = Color.Black
            shtTop.Cells(12, 17).ColumnSpan = 15
            ' The tax-type cell spans 15 columns and 2 rows here, covering the area where a tax
            ' invoice prints the tax digits.
            shtTop.Cells(12, 17).RowSpan = 2
            shtTop.Cells(12, 17).Locked = False

            shtBottom.Cells(12, 17).Border = blue
            shtBottom.Cells(12, 17).Text = shtTop.Cells(12, 17).Text
            shtBottom.Cells(12, 17).ForeColor = Color.Black
            shtBottom.Cells(12, 17).ColumnSpan = 15
            shtBottom.Cells(12, 17).RowSpan = 2
            shtBottom.Cells(12, 17).Locked = False

            '"비  고"
            shtTop.Cells(14, 25).Border = Red
            shtTop.Cells(14, 25).ColumnSpan = 7
            shtTop.Cells(14, 25).Text = " 비  고 "

            shtBottom.Cells(14, 25).Border = blue
            shtBottom.Cells(14, 25).ColumnSpan = 7
            shtBottom.Cells(14, 25).Text = " 비  고 "

            ' Each item line's remarks cell spans all 7 columns, matching the single value
            ' PageUserDraw writes at column 25.
            For i As Integer = 0 To 3
                shtTop.Cells(15 + i, 25).Border = Red
                shtTop.Cells(15 + i, 25).ColumnSpan = 7
                shtBottom.Cells(15 + i, 25).Border = blue
                shtBottom.Cells(15 + i, 25).ColumnSpan = 7
            Next
        Else
            ' A non-zero tax prints a tax invoice: the tax heading is split 10 + 5, the tax-type
            ' text moves to the 5-column block at (12, 27), and the remarks columns are split 5 +
            ' 2.
            shtTop.Cells(1, 0).Text = "세 금 계 산 서 (공급자 보관용)"
            shtBottom.Cells(1, 0).Text = "세 금 계 산 서 (공급받는자 보관용)"

            Dim UR As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DashDotDot, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DashDotDot, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red))
            Dim UR_P As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red))
            Dim UC As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red))

            Dim UC_P As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Red))
            Dim DR As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DashDotDot, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DashDotDot, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue))
            Dim DR_P As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue))
            Dim DC As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue), _
                                           New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue))

            Dim DC_P As ComplexBorder = New ComplexBorder(New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                       New ComplexBorderSide(ComplexBorderSideStyle.None, Color.Blue), _
                                       New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue), _
                                       New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.Blue))

            '	세액
            shtTop.Cells(11, 17).Border = UR
            shtTop.Cells(11, 17).Text = " 세 액"
            shtTop.Cells(11, 17).ColumnSpan = 10
            shtTop.Cells(11, 27).ColumnSpan = 5

            shtBottom.Cells(11, 17).Border = DR
            shtBottom.Cells(11, 17).Text = " 세 액"
            shtBottom.Cells(11, 17).ColumnSpan = 10
            shtBottom.Cells(11, 27).ColumnSpan = 5


            '과세구분
            shtTop.Cells(12, 17).Border = UR_P
            shtTop.Cells(12, 17).Text = ""
            shtTop.Cells(12, 17).ForeColor = Color.Red
            ' Reverses the receipt-layout merge so row 12 returns to single cells for the tax
            ' digits.
            shtTop.Cells(12, 17).ColumnSpan = 1
            shtTop.Cells(12, 17).RowSpan = 1
            shtTop.Cells(12, 17).Locked = True

            shtBottom.Cells(12, 17).Border = DR_P
            shtBottom.Cells(12, 17).Text = ""
            shtBottom.Cells(12, 17).ForeColor = Color.Blue
            shtBottom.Cells(12, 17).ColumnSpan = 1
            shtBottom.Cells(12, 17).RowSpan = 1
            shtBottom.Cells(12, 17).Locked = True

            shtTop.Cells(12, 27).ColumnSpan = 5
            shtTop.Cells(12, 27).RowSpan = 2
            shtBottom.Cells(12, 27).ColumnSpan = 5
            shtBottom.Cells(12, 27).RowSpan = 2

            shtTop.Cells(14, 25).Border = UC
            shtTop.Cells(14, 25).Text = " 비  고 "
            shtTop.Cells(14, 25).ColumnSpan = 5
            shtTop.Cells(14, 30).ColumnSpan = 2

            shtBottom.Cells(14, 25).Border = DC
            shtBottom.Cells(14, 25).Text = " 비  고 "
            shtBottom.Cells(14, 25).ColumnSpan = 5
            shtBottom.Cells(14, 30).ColumnSpan = 2

            ' Splits each item line's remarks area into column 25 (5 wide) and column 30 (2 wide),
            ' which PageUserDraw fills for tax invoices.
            For i As Integer = 0 To 3
                shtTop.Cells(15 + i, 25).Border = UC_P
                shtTop.Cells(15 + i, 25).ColumnSpan = 5
                shtTop.Cells(15 + i, 30).ColumnSpan = 2

                shtBottom.Cells(15 + i, 25).Border = DC_P
                shtBottom.Cells(15 + i, 25).ColumnSpan = 5
                shtBottom.Cells(15 + i, 30).ColumnSpan = 2
            Next
        End If
    End Sub
#End Region
End Class
