Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
''' <summary>
''' Prints one page per selected statement. OnBeginPrint measures the form sheet once per job. Each
''' OnPrintPage call advances the shared config.Page counter and calls 거래표채우기 to clear and refill
''' sheet 0 of Fp거래표양식 from row Page-1 of FpS. It then draws the seal, the optional confirmation
''' image and the form, on the printer page and again on a white off-screen bitmap.
''' </summary>
Public Class C팩스거래표 : Inherits System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Holds the note text read from S(0,126) in the final step of 거래표채우기 when cfgPRINT_PR is not
    ''' 3.
    ''' </summary>
    Dim s셀값 As String
    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double
    Public nCharH As Decimal
    ''' <summary>
    ''' Set in OnBeginPrint to paper height divided by 100; OnPrintPage multiplies it to get
    ''' vertical offsets.
    ''' </summary>
    Public nCharV As Decimal
    ''' <summary>
    ''' When True the form has 48 item rows instead of 15; both the clear range and the item loop
    ''' count follow it.
    ''' </summary>
    Public 라인48 As Boolean
    ''' <summary>
    ''' Source grid: each row is one statement, and its columns are located through f.pos with the
    ''' code strings used below.
    ''' </summary>
    Public FpS As SheetView
    Public Fp거래표양식 As FpSpread
    Public f As fp유틸
    ''' <summary>
    ''' Supplier key passed to sv공급자대체 when no seal record number is found for the statement.
    ''' </summary>
    Public p지점이동공급자 As String
    Public pb확인 As Image
    Public is확인인쇄 As Boolean

    Dim n예비1 As Decimal : Dim n예비2 As Decimal
    Dim fnt인쇄 As Font
    Dim br인쇄 As SolidBrush
    ''' <summary>
    ''' Element 0 of n양식폭 receives the total column width and element 0 of n양식고 the total row
    ''' height; every other element stays zero after the reset in OnBeginPrint.
    ''' </summary>
    Dim n양식폭(1) As Integer : Dim n양식고(16) As Integer, n예비3 As Integer, n예비4 As Integer
    Dim n예비5 As Integer, n도장X As Integer
    ''' <summary>
    ''' Width of columns 0-7 and height of rows 0-3, each plus one per column or row; together they
    ''' anchor the seal position.
    ''' </summary>
    Dim n도장열폭 As Integer, n도장행고 As Integer, n예비6 As Integer
    Dim n용지고 As Integer, n용지폭 As Integer
    ''' <summary>
    ''' img도장 is loaded by 거래표채우기 and drawn by OnPrintPage after the fill, so the seal always
    ''' belongs to the page's statement.
    ''' </summary>
    Dim img도장 As Image, img예비 As Image, s확인이미지 As String, s문서번호 As String
    Protected Overrides Sub OnBeginPrint(ByVal ev As PrintEventArgs)
        Dim i As Integer
        MyBase.OnBeginPrint(ev)
        ' PaperSize is in hundredths of an inch, so for a paper height of 1169 nCharV is 11.69.
        n용지고 = DefaultPageSettings.PaperSize.Height
        n용지폭 = DefaultPageSettings.PaperSize.Width
        nCharV = n용지고 / 100
        nCharH = fnt인쇄.Size * 0.74
        ' The loops below add onto element 0, so both arrays must start at zero on every print job
        ' or a second job would inherit the previous totals.
        util.arrIntFILL(n양식폭, 0)
        util.arrIntFILL(n양식고, 0)
        For i = 0 To Fp거래표양식.Sheets(0).ColumnCount - 1
            n양식폭(0) = n양식폭(0) + Fp거래표양식.Sheets(0).Columns(i).Width
        Next
        For i = 0 To Fp거래표양식.Sheets(0).RowCount - 1
            ' Each row contributes its height plus one, whereas the width sum above adds column
            ' widths alone.
            n양식고(0) = n양식고(0) + (Fp거래표양식.Sheets(0).Rows(i).Height + 1)
        Next
        ' The seal is placed relative to the block of the first eight columns and first four rows,
        ' where the supplier header sits.
        n도장열폭 = 0 : For i = 0 To 7
            n도장열폭 = n도장열폭 + (Fp거래표양식.Sheets(0).Columns(i).Width + 1)
        Next
        n도장행고 = 0 : For i = 0 To 3
            n도장행고 = n도장행고 + (Fp거래표양식.Sheets(0).Rows(i).Height + 1)
        Next
    End Sub
    ''' <summary>
    ''' Called once per printer page; config.Page is shared state that this method increments and
    ''' resets to 0 when the job ends.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        Dim reV() As String
        Dim tn As String
        MyBase.OnPrintPage(e)
        Dim reAX As Integer = 30

        Dim reAY As Integer = 30
        '사용자 정의 가로 위치(내부값)`사용자 정의 세로 위치(내부값)
        tn = util.cfgRead("전자자료.FOXSTART", "", "")
        reV = util.drSPLIT(tn, ",", 2, 1000)
        If util.drVAL(reV(0), True) > 0 Then : reAX = util.drVAL(reV(0), True) : Else : reAX = 30 : End If
        If util.drVAL(reV(1), True) > 0 Then : reAY = util.drVAL(reV(1), True) : Else : reAY = 30 : End If
        '========================================================
        config.Page += 1
        '=========================================================
        Dim REW As Integer '인쇄폭
        Dim reX As Integer '인쇄X
        Dim reY As Integer '인쇄y
        Dim r1 As Integer, r2 As Integer, reFGTOP As Integer
        ' Despite its name, reX is the vertical top of the form; the nCharV*0 term adds nothing,
        ' so reX equals reAY.
        reX = Convert.ToInt32(reAY + (nCharV * 0))
        REW = n용지폭
        r1 = n양식고(0) + n양식고(1)
        reY = Convert.ToInt32(reX + r1 - (nCharV * 3))

        ' Example: with n도장열폭=300, reAX=30 and cfgFGLEFT=0 the seal's left edge is 300+30-35 =
        ' 295.
        n도장X = n도장열폭 + reAX - 35 + config.cfgFGLEFT
        ' The seal top is the form top plus the header-row height, less 7, plus the configured
        ' vertical adjustment.
        reFGTOP = reX + n도장행고 - 7 + config.cfgFGUPLN

        ' The form is drawn from (reAX, reX), spanning the full paper width and the measured form
        ' height.
        Dim rect As New Rectangle(reAX, reX, REW, n양식고(0)) '출력위치
        ' The seal box is a square whose side is cfgFDOJBIG.
        Dim REC2 As New Rectangle(n도장X, reFGTOP, config.cfgFDOJBIG, config.cfgFDOJBIG)
        '=========================================================
        If config.TotalPage = 0 Then config.Page = 0 : e.HasMorePages = False : Return '복사매수,페이지수에 의한
        ' Calls outside PageStart..PageEnd draw nothing, but the counter has still advanced, so
        ' page numbering stays aligned with FpS rows.
        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
            ' Every image below is drawn twice: once to the printer graphics and once to this
            ' white-filled bitmap of page size.
            Dim bmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            Dim sr As Rectangle = New Rectangle(0, 0, e.PageBounds.Width, e.PageBounds.Height)
            g.FillRectangle(Brushes.White, sr)
            거래표채우기(config.Page - 1)

            If img도장 IsNot Nothing Then
                ' The seal prints only for identifier values 0, 2 or 4; any other value leaves it
                ' off.
                Dim X As Integer = Convert.ToInt32(util.cfg숫자("전자자료.PRINTOPT1", "식별인자", ""))
                If X = 0 Or X = 2 Or X = 4 Then
                    e.Graphics.DrawImage(img도장, REC2)
                    g.DrawImage(img도장, REC2)
                End If
            End If

            ' s확인이미지 must hold five comma-separated parts X,Y,W,H,file; for example
            ' "10,20,100,50,a.png" draws config.XDIR & "a.png" at (10,20), 100 by 50. Any parse or
            ' load exception is caught and ignored, so the page still prints.
            If MainUt.F특수업종(5) = True AndAlso s확인이미지 <> "" Then
                Try
                    Dim REc As String() = util.drSPLIT(s확인이미지, ",", 5, 1000)
                    Dim X, Y, W, H As Integer
                    X = util.drVAL(REc(0), True)
                    Y = util.drVAL(REc(1), True)
                    W = util.drVAL(REc(2), True)
                    H = util.drVAL(REc(3), True)
                    Dim rect2 As New Rectangle(X, Y, W, H)
                    If System.IO.File.Exists(config.XDIR & REc(4).Trim) = True Then
                        Using img확인 As Image = Image.FromFile(config.XDIR & REc(4).Trim)
                        e.Graphics.DrawImage(img확인, rect2)
                        g.DrawImage(img확인, rect2)
                        End Using
                    End If
                Catch ex As Exception
                End Try
            End If

            ' The form is drawn last, after the seal and the confirmation image, using sheet 0 and
            ' page 1 of the spread's own print layout.
            Fp거래표양식.OwnerPrintDraw(e.Graphics, rect, 0, 1)
            Fp거래표양식.OwnerPrintDraw(g, rect, 0, 1)
            g.Dispose()
            bmp.Dispose()
        End If

        ' Example: with PageStart=2, PageEnd=3 and TotalPage=5, the calls number pages 1, 2 and 3
        ' and stop after 3. Resetting Page to 0 lets the next print job start again at page 1.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then ' 한세트
            config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub
    ''' <summary>
    ''' Clears from row 9, for 15 or 48 rows across all columns; the header rows above and the total
    ''' and note rows below lie outside this range.
    ''' </summary>
    Private Sub 양식지우기()
        With Fp거래표양식.Sheets(0)
            .ClearRange(9, 0, util.IntIF(라인48, 48, 15), .ColumnCount, True)
        End With
    End Sub
    ''' <summary>
    ''' ii is the FpS row of the statement. Per-item source columns are found by appending
    ''' util.PSTR(i) to a base code.
    ''' </summary>
    Private Sub 거래표채우기(ByVal ii As Integer)
        Dim 입고된모델 As ArrayList
        Dim n품목추가완료행 As Boolean

        Dim rea As String
        Dim nDojang As Integer = 0
        Dim fs11 As New Font("굴림", 14, FontStyle.Bold), fs12 As New Font("굴림", 9.75, FontStyle.Bold)
        Dim fs10 As New Font("굴림", 9, FontStyle.Regular), fs9 As New Font("돋움", 8, FontStyle.Regular)
        Dim nCol As Integer
        Dim nRow As Integer, nW As Integer
        Dim i As Integer

        Dim TextCellType1 As New TextCellType
        TextCellType1.WordWrap = True
        TextCellType1.Multiline = True
        Dim u4 As Decimal, p4 As Decimal, v1 As Decimal, q4 As Decimal
        양식지우기()
        With Fp거래표양식.Sheets(0)
            .DefaultStyle.Font = fs10
            .Cells(0, 26).Font = fs9
            .Cells(0, 26).Text = "(2002.12.1.개정) "

            '두인쇄 대상수정
            nRow = util.drVAL(FpS.Cells(ii, f.pos("D(0,183)", True, True)).Text, True)
            nCol = util.drVAL(FpS.Cells(ii, f.pos("E(0,184)", True, True)).Text, True)
            s문서번호 = util.SUBS(util.STRT(FpS.Cells(ii, f.pos("S(0,4)", True, True)).Text, "-", ""), 3, 10000000) & " " & util.STRZERO(nRow, 5)
            .Cells(1, 0).Text = FpS.Cells(ii, f.pos("S(0,11)", True, True)).Text
            .Cells(1, 0).HorizontalAlignment = CellHorizontalAlignment.Left
            .Cells(0, 18).Font = fs12

            '_____________________________________
            ' 공급자
            '_____________________________________
            .Cells(2, 0, 7, 1).Font = fs12
            .Cells(2, 8, 7, 9).Font = fs12
            .Cells(4, 4).Font = fs12
            .Cells(7, 3).Font = fs12
            .Cells(4, 14).Font = fs12
            .Cells(7, 13).Font = fs12
            .Cells(8, 0, 8, 23).Font = fs12

            ' A seal record number is looked up only when nCol is positive and both the svRCOMP
            ' and VIP유료 conditions hold; otherwise nDojang stays 0.
            If nCol > 0 And (config.svRCOMP > 0 And MainUt.VIP유료(False)) Then
                nDojang = DBUtil.GuraeRead("", nCol, False, False)
            End If

            ' A positive record number supplies both the seal image and the supplier cells. The
            ' Else branch uses p지점이동공급자 with record 0 and sets the supplier name in the 14-point
            ' font.
            If nDojang > 0 Then ' 공급자대체/지점이동 등이 사용여부에 상관없이 공급자도장이 있으면 출력한다.
                MainUt.F도장읽기(img도장, VatUtil.sv공급자대체("전자자료.SBMGONGDOJANG", "", "", False, nDojang))
                .Cells(2, 2, 7, 5).CellType = TextCellType1
                .Cells(2, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGSANG", "", "", False, nDojang)
                .Cells(4, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGSADR", "", "", False, nDojang)
                .Cells(4, 6).Text = VatUtil.sv공급자대체("전자자료.SBMGONGYOUP", "", "", False, nDojang)
                .Cells(6, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGUPTA", "", "", False, nDojang)
                .Cells(7, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGJONG", "", "", False, nDojang)
                .Cells(7, 5).Text = VatUtil.sv공급자대체("전자자료.SBMGONGSACP", "", "", False, nDojang)
            Else
                MainUt.F도장읽기(img도장, VatUtil.sv공급자대체("전자자료.SBMGONGDOJANG", p지점이동공급자, "", False, 0))
                .Cells(2, 2, 7, 5).CellType = TextCellType1
                .Cells(2, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGSANG", p지점이동공급자, "", False, 0)
                .Cells(2, 2).Font = fs11
                .Cells(4, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGSADR", p지점이동공급자, "", False, 0)
                .Cells(4, 6).Text = VatUtil.sv공급자대체("전자자료.SBMGONGYOUP", p지점이동공급자, "", False, 0)
                .Cells(6, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGUPTA", p지점이동공급자, "", False, 0)
                .Cells(7, 2).Text = VatUtil.sv공급자대체("전자자료.SBMGONGJONG", p지점이동공급자, "", False, 0)
                .Cells(7, 5).Text = VatUtil.sv공급자대체("전자자료.SBMGONGSACP", p지점이동공급자, "", False, 0)
            End If

            '_____________________________________
            ' 고객
            '_____________________________________
            .Cells(2, 10, 7, 19).CellType = TextCellType1
            .Cells(2, 10).Text = FpS.Cells(ii, f.pos("S(0,5)", True, True)).Text
            .Cells(2, 10).Font = fs11
            .Cells(4, 10).Text = FpS.Cells(ii, f.pos("S(0,6)", True, True)).Text
            ' When svGUMSOSU is 1, the address cell spans five columns and S(0,7) is not written.
            If config.svGUMSOSU = 1 Then
                .Cells(4, 10).ColumnSpan = 5
            Else
                .Cells(4, 16).Text = FpS.Cells(ii, f.pos("S(0,7)", True, True)).Text
            End If

            .Cells(6, 10).Text = FpS.Cells(ii, f.pos("S(0,8)", True, True)).Text
            .Cells(7, 10).Text = FpS.Cells(ii, f.pos("S(0,9)", True, True)).Text
            .Cells(7, 15).Text = FpS.Cells(ii, f.pos("S(0,10)", True, True)).Text

            ' 잔액계표시여부 ' 0이면 미표시 1이면 표시
            If config.cfgFPJAN = 1 Then
                .Cells(2, 20, 5, 20).Font = fs12
                .Cells(7, 20).Font = fs12
                .Cells(2, 22).Text = FpS.Cells(ii, f.pos("S(0,34)", True, True)).Text
                .Cells(3, 22).Text = FpS.Cells(ii, f.pos("S(0,35)", True, True)).Text
                .Cells(4, 22).Text = FpS.Cells(ii, f.pos("S(0,36)", True, True)).Text
                .Cells(5, 22).Text = FpS.Cells(ii, f.pos("S(0,37)", True, True)).Text
            Else
                .Cells(2, 22).Text = ""
                .Cells(3, 22).Text = ""
                .Cells(4, 22).Text = ""
                .Cells(5, 22).Text = ""
            End If

            ' When cfgFWORK is 38, the seal caption and column 22 of row 7 are left untouched.
            ' Case 4 prints an empty caption, and any other value wraps S(0,70) in parentheses.
            If config.cfgFWORK <> 38 Then
                Select Case config.cfgGPR_YONGSU
                    Case 1
                        .Cells(6, 20).Text = "(성명인)"
                    Case 2
                        .Cells(6, 20).Text = "(name seal.)"
                    Case 4
                        .Cells(6, 20).Text = ""
                    Case Else
                        .Cells(6, 20).Text = "(" & FpS.Cells(ii, f.pos("S(0,70)", True, True)).Text & ")"
                End Select
                If config.cfgDANGA_PR <> 1 Then .Cells(7, 22).Text = FpS.Cells(ii, f.pos("S(0,45)", True, True)).Text
            End If
        End With


        nW = IIf(라인48, 48, 15)
        n품목추가완료행 = False
        입고된모델 = New ArrayList
        ' teueo is the number of rows filled from item data, and nW is the row count of the form.
        Dim teueo As Integer = nW
        ' Up to three configured model names are collected. Each is added when it is non-empty,
        ' not "미표시", and the matching character of the Ex거래설정 string is "1"; "101" with all three
        ' named adds B1 and B3.
        If config.cfgKSINIT >= 1 Then
            Dim F1exipFUNC As String = util.cfgRead("Ex거래설정", "", "")
            If Not config.cfgFCOMPB1 = "" Then
                If Not config.cfgFCOMPB1 = "미표시" Then
                    If util.SUBS(F1exipFUNC, 1, 1) = "1" Then
                        입고된모델.Add(config.cfgFCOMPB1)
                    End If
                End If
            End If
            If Not config.cfgFCOMPB2 = "" Then
                If Not config.cfgFCOMPB2 = "미표시" Then
                    If util.SUBS(F1exipFUNC, 2, 1) = "1" Then
                        입고된모델.Add(config.cfgFCOMPB2)
                    End If
                End If
            End If
            If Not config.cfgFCOMPB3 = "" Then
                If Not config.cfgFCOMPB3 = "미표시" Then
                    If util.SUBS(F1exipFUNC, 3, 1) = "1" Then
                        입고된모델.Add(config.cfgFCOMPB3)
                    End If
                End If
            End If

            ' Only when cfgKSINIT is 2 do model lines reserve rows. With 15 rows and two models,
            ' items fill rows 1-13; otherwise models go only into trailing rows left empty.
            If config.cfgKSINIT = 2 Then teueo = nW - 입고된모델.Count
        End If

        With Fp거래표양식.Sheets(0)
            .Cells(9, 0, teueo + 8, 0).HorizontalAlignment = CellHorizontalAlignment.Left
            .Cells(9, 1, teueo + 9, 25).HorizontalAlignment = CellHorizontalAlignment.Right
            ' In numbering mode, column 23 gets a "번호" or "순서" heading and shows D(0,129) for each
            ' item. Otherwise, with extended item columns in group print, row 8 becomes one header
            ' line built from config.x품목란확장_헤더.
            If util.cfg숫자("전자자료.몽조순서", "시작번호", "") = 0 AndAlso util.cfg숫자("전자자료.몽조순서", "사용유무", "") >= 1 Then
                If util.cfg숫자("전자자료.몽조순서", "그룹인쇄", "") = 1 Then
                    .Cells(8, 23).Text = "번호"
                Else
                    .Cells(8, 23).Text = "순서"
                End If
                .Cells(9, 23, teueo + 9, 23).HorizontalAlignment = CellHorizontalAlignment.Left
            ElseIf (config.cfgGITEM_EXT = 1 AndAlso util.cfg숫자("전자자료.몽조순서", "그룹인쇄", "") = 1) And config.x품목란확장_헤더.Count > 0 Then
                Dim 추가항목머리 As String : 추가항목머리 = ""
                For i = 0 To config.x품목란확장_헤더.Count - 1
                    ' Headers starting with "S" are appended through STRT; all others get a
                    ' four-space gap in front.
                    If util.drLEFT(config.x품목란확장_헤더(i)(0), 1) = "S" Then
                        추가항목머리 &= util.STRT(config.x품목란확장_헤더(i)(0))
                    Else
                        추가항목머리 &= "    " + config.x품목란확장_헤더(i)(0)
                    End If
                Next
                .Cells(8, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(8, 0).ColumnSpan = .ColumnCount - 1
                .Cells(8, 0).Font = .Cells(9, 0).Font
                .Cells(8, 0).Text = 추가항목머리
            End If
            ' Item i goes to sheet row i+8, so item 1 lands on row 9, just below the heading row.
            For i = 1 To teueo
                .Cells(i + 8, 0).Text = FpS.Cells(ii, f.pos("S(0,11)" & util.PSTR(i), True, True)).Text
                ' With the Reg setting at 1, a row turns red when D(0,185) or D(0,186) is
                ' negative.
                If util.cfg숫자("Reg", "", "") = 1 Then
                    .Rows(i + 8).ForeColor = Color.Empty
                    If util.drVAL(FpS.Cells(ii, f.pos("D(0,185)" & util.PSTR(i), True, True)).Text, True) < 0 OrElse util.drVAL(FpS.Cells(ii, f.pos("D(0,186)" & util.PSTR(i), True, True)).Text, True) < 0 Then
                        .Rows(i + 8).ForeColor = Color.Red
                    End If
                End If

                ' The columns split into name, 11, 12, 17 and 23 only when cfgGITEM_EXT is 0;
                ' otherwise the name spans the whole row.
                If config.cfgGITEM_EXT = 0 Then
                    .Cells(i + 8, 11).Text = FpS.Cells(ii, f.pos("S(0,23)" & util.PSTR(i), True, True)).Text

                    u4 = util.drVAL(FpS.Cells(ii, f.pos("D(0,128)" & util.PSTR(i), True, True)).Text, True)
                    q4 = util.drVAL(FpS.Cells(ii, f.pos("D(0,108)" & util.PSTR(i), True, True)).Text, True)
                    p4 = util.drVAL(FpS.Cells(ii, f.pos("D(0,109)" & util.PSTR(i), True, True)).Text, True)
                    rea = FpS.Cells(ii, f.pos("D(0,129)" & util.PSTR(i), True, True)).Text
                    v1 = util.drVAL(rea, True)
                    ' A nonzero D(0,129) value turns on the per-row amount in column 23, and so
                    ' does numbering mode.
                    Dim n부가세포함가격식별용 As Boolean = v1 <> 0
                    Dim n품목합계출력 As Boolean = n부가세포함가격식별용 Or (util.cfg숫자("전자자료.몽조순서", "시작번호", "") = 0 AndAlso util.cfg숫자("전자자료.몽조순서", "사용유무", "") >= 1)
                    If util.cfg숫자("전자자료.몽조순서", "시작번호", "") = 0 AndAlso util.cfg숫자("전자자료.몽조순서", "사용유무", "") >= 1 Then
                        .Cells(i + 8, 23).Text = rea
                    End If

                    ' Under mode 3, the unit price is recomputed as (p4+v1)/u4 whenever S(XXX13)
                    ' is filled; p4=10000, v1=1000, u4=4 gives 2750. A zero u4 gives 0 rather than
                    ' dividing. Mode 4 writes only column 17, and other modes take columns 12 and
                    ' 17 from D(0,189) and D(0,190).
                    Select Case config.cfgDANGA_PR
                        Case 1 ' 단가 출력중지
                        Case 3
                            If FpS.Cells(ii, f.pos("S(XXX13)" & util.PSTR(i), True, True)).Text <> "" Then
                                If u4 = 0 Then
                                    q4 = 0
                                Else
                                    q4 = (p4 + v1) / u4
                                End If

                                .Cells(i + 8, 12).Text = util.TRA(q4, config.xxPICPR, , -1, -1)
                                .Cells(i + 8, 17).Text = FpS.Cells(ii, f.pos("D(0,110)" & util.PSTR(i), True, True)).Text
                                If n품목합계출력 Then
                                    .Cells(i + 8, 23).Text = rea
                                End If
                            End If
                        Case 4 ' 합계
                            .Cells(i + 8, 17).Text = FpS.Cells(ii, f.pos("D(0,190)" & util.PSTR(i), True, True)).Text
                            If n품목합계출력 Then
                                .Cells(i + 8, 23).Text = rea
                            End If
                        Case Else
                            .Cells(i + 8, 12).Text = FpS.Cells(ii, f.pos("D(0,189)" & util.PSTR(i), True, True)).Text
                            .Cells(i + 8, 17).Text = FpS.Cells(ii, f.pos("D(0,190)" & util.PSTR(i), True, True)).Text
                            If n품목합계출력 Then
                                .Cells(i + 8, 23).Text = rea
                            End If
                    End Select
                    ' A row with D(0,109) filled but the four S fields empty is a free-text line
                    ' spanning all but the last column; every other row uses the fixed 11/1/5/6/3
                    ' split.
                    If FpS.Cells(ii, f.pos("D(0,109)" & util.PSTR(i), True, True)).Text <> "" AndAlso FpS.Cells(ii, f.pos("S(0,18)" & util.PSTR(i), True, True)).Text + FpS.Cells(ii, f.pos("S(0,20)" & util.PSTR(i), True, True)).Text + FpS.Cells(ii, f.pos("S(0,22)" & util.PSTR(i), True, True)).Text + FpS.Cells(ii, f.pos("S(0,21)" & util.PSTR(i), True, True)).Text = "" Then
                        .Cells(i + 8, 0).ColumnSpan = .ColumnCount - 1
                    Else
                        .Cells(i + 8, 0).ColumnSpan = 11
                        .Cells(i + 8, 11).ColumnSpan = 1
                        .Cells(i + 8, 12).ColumnSpan = 5
                        .Cells(i + 8, 17).ColumnSpan = 6
                        .Cells(i + 8, 23).ColumnSpan = 3
                    End If
                Else
                    .Cells(i + 8, 0).ColumnSpan = .ColumnCount - 1
                End If

                ' Only the first row whose five cells are all blank gets filler text, and the flag
                ' stops any further rows. A configured phrase of one character or less after
                ' trimming falls back to the fixed message.
                If n품목추가완료행 = False And (.Cells(i + 8, 0).Text & .Cells(i + 8, 11).Text & .Cells(i + 8, 12).Text _
                & .Cells(i + 8, 17).Text & .Cells(i + 8, 23).Text).Trim = "" Then
                    If config.cfgFORROW_EMP.Trim.Length <= 1 Then ' 이미 값이 있으면 걍 넘어가니까 안해도됨.
                        .Cells(i + 8, 0).Text = "표시할 품목추가 문구없슴.."
                    Else
                        .Cells(i + 8, 0).Text = config.cfgFORROW_EMP
                    End If
                    n품목추가완료행 = True
                End If
            Next

            If config.cfgKSINIT >= 1 Then
                For i = 0 To 입고된모델.Count - 1
                    ' Models fill the last rows in order: with nW=15 and two models, i=0 goes to
                    ' item row 14 and i=1 to item row 15. A model is written only where columns 0,
                    ' 11, 12 and 17 are blank.
                    nRow = nW - (입고된모델.Count - 1 - i)
                    If (.Cells(nRow + 8, 0).Text & .Cells(nRow + 8, 11).Text & .Cells(nRow + 8, 12).Text & .Cells(nRow + 8, 17).Text).Trim = "" Then
                        .Cells(nRow + 8, 0).ColumnSpan = .ColumnCount - 1
                        .Cells(nRow + 8, 0).Text = 입고된모델(i)
                    End If
                Next
            End If

            ' The totals row sits just below the item rows at nW+9. D(0,163) is shown only when
            ' D(0,162) is nonzero, and the whole row is skipped when cfgFWORK is 38.
            If config.cfgFWORK <> 38 Then
                .Cells(nW + 9, 2).Text = FpS.Cells(ii, f.pos("S(0,68)", True, True)).Text
                .Cells(nW + 9, 11).Text = FpS.Cells(ii, f.pos("S(0,70)", True, True)).Text

                .Cells(nW + 9, 0).Font = fs12
                .Cells(nW + 9, 12).Font = fs12
                .Cells(nW + 9, 12).HorizontalAlignment = CellHorizontalAlignment.Center
                If config.cfgDANGA_PR <> 1 Then
                    .Cells(nW + 9, 17).Text = FpS.Cells(ii, f.pos("D(0,144)", True, True)).Text
                    v1 = util.drVAL(FpS.Cells(ii, f.pos("D(0,162)", True, True)).Text, True)
                    If util.drVAL(v1, True) <> 0 Then
                        .Cells(nW + 9, 23).Text = FpS.Cells(ii, f.pos("D(0,163)", True, True)).Text
                    End If
                End If
            End If
            .Cells(nW + 10, 0).CellType = TextCellType1
            .Cells(nW + 10, 0).HorizontalAlignment = CellHorizontalAlignment.Left

            ' The note row at nW+10 joins the trimmed S(0,84) to S(0,87) with single spaces after
            ' a three-space indent when cfgPRINT_PR is 3; otherwise it shows S(0,126) as is.
            If config.cfgPRINT_PR = 3 Then
                .Cells(nW + 10, 0).Text = "   " &
                        FpS.Cells(ii, f.pos("S(0,84)", True, True)).Text.Trim & _
                " " & FpS.Cells(ii, f.pos("S(0,85)", True, True)).Text.Trim & _
                " " & FpS.Cells(ii, f.pos("S(0,86)", True, True)).Text.Trim & _
                " " & FpS.Cells(ii, f.pos("S(0,87)", True, True)).Text.Trim
            Else
                s셀값 = FpS.Cells(ii, f.pos("S(0,126)", True, True)).Text
                .Cells(nW + 10, 0).Text = s셀값
            End If
        End With
    End Sub
End Class
