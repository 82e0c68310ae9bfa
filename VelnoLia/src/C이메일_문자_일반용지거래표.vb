Imports System.Math
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine

Imports System.Drawing.Printing

Imports dzsql
Imports dzNet
Imports dzActiveX
Imports System.Drawing.Imaging

''' <summary>
''' Prints each row of FpS as one page holding two copies of the Fp거래표양식 template, one above the
''' other. Everything except the e-mail line and the barcode is also drawn into a bitmap, and that
''' bitmap is saved per page for e-mail or text sending. OnBeginPrint measures the template and
''' applies fonts once per job. Each OnPrintPage call then refills the template from one FpS row
''' through 복사양식가져오기 and renders it. The shared config.Page counter picks the row and is reset to 0
''' when the job ends.
''' </summary>
Public Class C이메일_문자_일반용지거래표
    Inherits PrintDocument

    '*
    '* Declaration's
    '*
    Private rcu As String
    Public nOutMargV As Double
    Public nOutMargH As Double
    Public nOutMargB As Double
    Public nCharH As Decimal
    Public nCharV As Decimal
    ''' <summary>
    ''' Selects the 48-row item layout instead of 15 rows. For text sending it also makes the saved
    ''' image full page height instead of half.
    ''' </summary>
    Public 라인48 As Boolean

    ''' <summary>
    ''' Source sheet with one statement per row. The row used is config.Page - 1, and columns are
    ''' located by name through f.pos.
    ''' </summary>
    Public FpS As SheetView
    ''' <summary>
    ''' Template that is refilled and drawn for every page. Only the item rows are cleared between
    ''' pages, so any other cell that 복사양식가져오기 does not rewrite keeps its previous text.
    ''' </summary>
    Public Fp거래표양식 As FpSpread
    Public f As fp유틸
    ''' <summary>
    ''' Supplier key passed to VatUtil.sv공급자대체 when the statement has no seal setting of its own
    ''' (도장사용 = 0).
    ''' </summary>
    Public p지점이동공급자 As String
    Public pb확인 As Image
    Public is확인인쇄 As Boolean
    Public is이메일 As Boolean
    ''' <summary>
    ''' Together with seal position setting 0, makes the lower copy, the e-mail line and the lower
    ''' seal print as well as the upper copy.
    ''' </summary>
    Public is일반용지인쇄 As Boolean
    Public is문자발송 As Boolean
    Public p이메일거래처 As Integer
    ''' <summary>
    ''' When set, writes the order caption into cell (0,0) on every page.
    ''' </summary>
    Public is수주만인쇄 As Boolean

    Private rcv As Decimal
    Private rcw As Decimal
    ''' <summary>
    ''' Font for the e-mail line and the barcode caption; its size also sets nCharH.
    ''' </summary>
    Private 메일폰트 As System.Drawing.Font
    Private rcy As SolidBrush

    ''' <summary>
    ''' Index 0 receives the template's total column width in OnBeginPrint.
    ''' </summary>
    Private 양식폭() As Integer
    ''' <summary>
    ''' Index 0 receives the template height, counting each row plus one unit. OnPrintPage adds
    ''' index 1 to it to find where the lower copy starts.
    ''' </summary>
    Private 양식높이() As Integer

    Private rdb As Integer
    Private rdc As Integer
    Private rdd As Integer
    ''' <summary>
    ''' Left edge of both seal rectangles, recomputed on every page.
    ''' </summary>
    Private 도장왼쪽 As Integer
    ''' <summary>
    ''' Width of the first eight template columns, each plus one unit; it is the base x offset of
    ''' the seal.
    ''' </summary>
    Private rdf As Integer
    ''' <summary>
    ''' Height of the first four template rows, each plus one unit; it is the base y offset of the
    ''' seal within each copy.
    ''' </summary>
    Private 도장기준Y As Integer
    Private rdh As Integer
    Private rdi As Integer
    Private rdj As Integer

    ''' <summary>
    ''' Seal image loaded by MainUt.F도장읽기 during 복사양식가져오기 and stamped on the copies.
    ''' </summary>
    Private 도장이미지 As Image
    Private rdl As Image
    ''' <summary>
    ''' Five separated fields read in OnPrintPage: x, y, width, height and an image file name under
    ''' config.XDIR.
    ''' </summary>
    Private rdm As String
    ''' <summary>
    ''' Barcode text rebuilt by 복사양식가져오기 for each page.
    ''' </summary>
    Private 바코드문자 As String

    '* This event is raised when the printing process begins, before the pages are printed.
    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)

        rdi = DefaultPageSettings.PaperSize.Height
        rdj = DefaultPageSettings.PaperSize.Width

        ' One vertical "line" is a hundredth of the paper height. For example, a height of 1169
        ' gives 11.69, so the three-line gap between copies is about 35 units.
        nCharV = (rdi) / 100

        ' A character width is taken as 0.74 of the font size; it is used for the horizontal
        ' offsets of the barcode.
        nCharH = 메일폰트.Size * 0.74

        util.arrIntFILL(양식폭, 0)
        util.arrIntFILL(양식높이, 0)

        Dim i As Integer
        For i = 0 To Fp거래표양식.Sheets(0).ColumnCount - 1
            양식폭(0) += Fp거래표양식.Sheets(0).Columns(i).Width
        Next
        For i = 0 To Fp거래표양식.Sheets(0).RowCount - 1
            양식높이(0) += Fp거래표양식.Sheets(0).Rows(i).Height + 1
        Next

        rdf = 0

        For i = 0 To 7
            rdf += Fp거래표양식.Sheets(0).Columns(i).Width + 1
        Next

        도장기준Y = 0
        For i = 0 To 3
            도장기준Y += Fp거래표양식.Sheets(0).Rows(i).Height + 1
        Next

        ' Cell fonts from the saved settings are applied once per job, after the measurements are
        ' taken.
        F폰트읽기()
    End Sub

    '****************************************************
    ' 페이지 인쇄
    '****************************************************
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        MyBase.OnPrintPage(e)

        ' The upper copy's top is fixed at 30 units, whatever nOutMargV holds.
        Dim 위복사본상단 As Integer = 30 'nOutMargV
        Dim rdv, rdw, rdx, TOP1, TOP2 As Integer

        ' The counter advances on every PrintPage call, even for pages outside PageStart..PageEnd,
        ' so that Page - 1 always matches the FpS row index.
        config.Page = config.Page + 1

        Dim LEFT1 As Integer = 25
        rdv = CInt(위복사본상단 + nCharV * 0)
        rdw = rdj
        rdx = 양식높이(0) + 양식높이(1)
        ' Example: with rdv 30, a template height of 500 and nCharV 11.69, the lower copy starts
        ' at CInt(30 + 500 + 35.07) = 565.
        rdx = CInt(rdv + rdx + (nCharV * 3))

        ' Seal x is rdf, plus the 25-unit left margin, minus 35, plus the user offset cfgFGLEFT.
        ' For example, rdf 300 with no offset gives 290.
        도장왼쪽 = rdf + LEFT1 - 35 + config.cfgFGLEFT

        ' Each seal's y is its copy's top, plus the first four rows, minus 7, plus cfgFGUPLN, so
        ' both seals sit at the same spot within their copy.
        TOP1 = CInt(rdv + 도장기준Y - 7 + config.cfgFGUPLN)
        TOP2 = CInt(rdx + 도장기준Y - 7 + config.cfgFGUPLN)

        Dim rect1 As New Rectangle(LEFT1, CInt(rdv), CInt(rdw), 양식높이(0))
        Dim rect2 As New Rectangle(LEFT1, CInt(rdx), CInt(rdw), 양식높이(0))
        ' Seals are square, with a side of cfgFDOJBIG.
        Dim rect도장1 As New Rectangle(도장왼쪽, TOP1, config.cfgFDOJBIG, config.cfgFDOJBIG)
        Dim rect도장2 As New Rectangle(도장왼쪽, TOP2, config.cfgFDOJBIG, config.cfgFDOJBIG)

        Dim 페이지수 As Integer

        ' With no statements, the counter is reset and the job ends without drawing anything.
        If config.TotalPage = 0 Then
            config.Page = 0
            e.HasMorePages = False

            Exit Sub
        End If

        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
            Dim 라인수 As Integer
            Dim bmp As Bitmap
            Dim g2 As Graphics
            ' For text sending the image keeps either the whole page or only its top half, where
            ' the upper copy lies.
            If is문자발송 Then
                If (라인48 Or (util.cfg숫자("라인48", "문자용지크기", "") = 1)) Then
                    라인수 = e.PageBounds.Height
                Else
                    라인수 = CInt(e.PageBounds.Height / 2)
                End If

                bmp = New Bitmap(e.PageBounds.Width, 라인수)
                g2 = Graphics.FromImage(bmp)
                ' A new bitmap starts with transparent pixels, so it is filled white to give the
                ' saved PNG or JPEG a white background.
                g2.FillRectangle(Brushes.White, New Rectangle(0, 0, e.PageBounds.Width, 라인수))
            Else
                bmp = New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
                g2 = Graphics.FromImage(bmp)
                g2.FillRectangle(Brushes.White, New Rectangle(0, 0, e.PageBounds.Width, e.PageBounds.Height))
            End If

            페이지수 = config.Page - 1
            복사양식가져오기(페이지수)

            If is일반용지인쇄 And (util.cfg숫자("도장선택", "도장위치", "") = 0) Then
                ' Printed three lines above the lower copy, on paper only; the bitmap never
                ' receives it.
                e.Graphics.DrawString(util.REPL("이메일 : " & "mailuser", 200), 메일폰트, rcy, 0, CSng(rdx - nCharV * 3))
                If 도장이미지 IsNot Nothing Then
                    Dim 도장위치 As Integer = CInt(util.cfg숫자("도장선택", "도장위치", ""))
                    ' And binds tighter than Or, so is이메일 only qualifies position 4. Because this
                    ' block requires position 0, the lower seal is stamped whenever an image
                    ' exists.
                    If 도장위치 = 0 Or 도장위치 = 2 Or 도장위치 = 4 And is이메일 Then
                        e.Graphics.DrawImage(도장이미지, rect도장2)
                    End If

                End If

                ' The caption is set before the lower copy is drawn and replaced before the upper
                ' copy, because OwnerPrintDraw renders the text the cells hold at the moment of
                ' the call.
                Fp거래표양식.Sheets(0).Cells(0, 9).Text = "* - 공급받는자보관용 - *" & vbCrLf & "* - 이메일용 - *"

                ' The same rectangle goes to the printer and to the bitmap, so the image matches
                ' the paper layout. In a half-height text image the lower copy can fall outside
                ' the bitmap.
                Fp거래표양식.OwnerPrintDraw(e.Graphics, rect2, 0, 1)
                Fp거래표양식.OwnerPrintDraw(g2, rect2, 0, 1)
            End If

            If 도장이미지 IsNot Nothing Then
                Dim 도장위치 As Integer = CInt(util.cfg숫자("도장선택", "도장위치", ""))
                ' By precedence, is이메일 Or is문자발송 only qualifies position 4; positions 0 and 2
                ' always stamp the upper seal.
                If 도장위치 = 0 Or 도장위치 = 2 Or 도장위치 = 4 And (is이메일 Or is문자발송) Then
                    e.Graphics.DrawImage(도장이미지, rect도장1)
                    g2.DrawImage(도장이미지, rect도장1)
                End If

            End If

            If is수주만인쇄 Then
                ' Nothing in this class rewrites cell (0,0) afterwards, so the caption stays for
                ' the rest of the job.
                Fp거래표양식.Sheets(0).Cells(0, 0).Text = "* 수 주 용(확인용) *"
            End If

            Fp거래표양식.Sheets(0).Cells(0, 9).Text = "* - 공급자보관용 - *" & vbCrLf & "* - 이메일용 - *"

            Fp거래표양식.OwnerPrintDraw(e.Graphics, rect1, 0, 1)
            Fp거래표양식.OwnerPrintDraw(g2, rect1, 0, 1)

            ' Any failure while parsing rdm or loading the image is swallowed, so the page still
            ' prints without this image.
            If MainUt.F특수업종(5) AndAlso rdm <> "" Then

                Try
                    Dim 자료() As String = util.drSPLIT(rdm, "", 5, 1000)


                    Dim n1 As Integer = CInt(util.drVAL(자료(0), True))
                    Dim n2 As Integer = CInt(util.drVAL(자료(1), True))
                    Dim n3 As Integer = CInt(util.drVAL(자료(2), True))
                    Dim n4 As Integer = CInt(util.drVAL(자료(3), True))
                    Dim Rect7 As New Rectangle(n1, n2, n3, n4)

                    ' The image is drawn only if the file named in the fifth field exists under
                    ' config.XDIR.
                    If IO.File.Exists(config.XDIR & 자료(4).Trim) Then
                        Dim pb직인 As System.Drawing.Image
                        pb직인 = System.Drawing.Image.FromFile(config.XDIR & 자료(4).Trim)
                        e.Graphics.DrawImage(pb직인, Rect7)
                        g2.DrawImage(pb직인, Rect7)
                        pb직인.Dispose()
                    End If
                Catch ex As Exception

                End Try
            End If

            If 바코드문자 <> "" Then

                ' The barcode is drawn only on the printer graphics, never into g2, so saved
                ' images carry no barcode.
                If util.cfg숫자("바코드", "바코드 향상", "") >= 1 Then
                    ' Puts the barcode four lines above the bottom of the first row. The clamp
                    ' keeps it from starting above the page when that row is short.
                    Dim BARcY As Integer = Fp거래표양식.Sheets(0).Rows(0).Height - nCharV * 4
                    ' Distance between the tops of the two copies. Adding it repeats the barcode
                    ' at the same relative spot on the lower copy.
                    Dim BARcH As Integer = rdx - rdv

                    If rdv + BARcY < 0 Then BARcY = 0

                    ' By default the barcode is twice the width of column 1, 1.9 lines high, and
                    ' two character widths in from the left margin.
                    Dim BARW2 As Integer = CInt(Fp거래표양식.Sheets(0).Columns(1).Width * 2)
                    Dim BARH2 As Integer = nCharV * 1.9

                    Dim BARX As Integer = LEFT1 + nCharH * 2
                    Dim BARY As Integer = rdv + BARcY + nCharV * 1

                    If util.cfg숫자("바코드", "바코드위치", "") = 2 Then
                        ' Position 2 enlarges the barcode by 1.3 and moves it 67 character widths
                        ' to the right. Because these are Integer variables the product is
                        ' rounded; for example, a width of 80 becomes 104.
                        BARW2 *= 1.3
                        BARH2 *= 1.3
                        BARX = LEFT1 + nCharH * 67
                        BARY = rdv + BARcY
                    End If

                    ' The caption starts two character widths right of the bars' left edge and
                    ' half a line below them.
                    Dim BARX2 As Integer = BARX + nCharH * 2
                    Dim BARY2 As Integer = CInt(BARY + BARH2 + nCharV * 0.5)

                    ' Lower copy first, shifted down by BARcH; the identical call after it draws
                    ' the upper copy.
                    BarCodeFunctions.Print128(바코드문자, _
                        e.Graphics, _
                        CInt(BARX), _
                        CInt(BARY + BARcH), _
                        CInt(BARW2), _
                        CInt(BARH2), _
                        False)

                    e.Graphics.DrawString(바코드문자, 메일폰트, Brushes.Black, BARX2, CSng(BARY2 + BARcH))

                    BarCodeFunctions.Print128(바코드문자, _
                        e.Graphics, _
                        CInt(BARX), _
                        BARY, _
                        CInt(BARW2), _
                        CInt(BARH2), _
                        False)

                    e.Graphics.DrawString(바코드문자, 메일폰트, Brushes.Black, BARX2, BARY2)

                End If
            End If

            ' E-mail images are saved for every page only under paid status, otherwise only for
            ' page 1. Names are padded to three digits (page 7 gives page007) and are relative to
            ' the current directory.
            If is이메일 And (MainUt.VIP유료(False) Or (config.Page <= 1)) Then
                '정산이 된곳에 대하여만... 이페이지 2페이지이상 계산이 안된곳에  대해서...
                bmp.Save("이메일\page" & util.STRZERO(config.Page, 3) & ".PNG", ImageFormat.Png)
            ElseIf is문자발송 Then
                bmp.Save("문자\page" & util.STRZERO(config.Page, 3) & ".JPG", ImageFormat.Jpeg)
            End If

            ' The bitmap is released every page; a new one is created for the next call.
            g2.Dispose()
            bmp.Dispose()

        End If
        '* Check for more stuff to print
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            ' The job stops at the last statement or the last requested page. Resetting the shared
            ' counter lets the next job start again from row 0.
            config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    '****************************************************
    ' 복사양식 지우기
    '****************************************************
    Private Sub 복사양식지우기()
        With Fp거래표양식.Sheets(0)
            ' Clears rows 9 onward, 48 or 15 rows across all columns. The final True limits the
            ' clearing to data, which is why every item row's span is set again in the fill loop.
            .ClearRange(9, 0, util.IntIF(라인48, 48, 15), .ColumnCount, True)
        End With
    End Sub

    '****************************************************
    ' 복사양식 가져오기
    '****************************************************
    Private Sub 복사양식가져오기(ByVal LineStr As Integer)
        ' Fills the template from FpS row LineStr: header, supplier and buyer blocks, balances,
        ' item rows, reserved lines and footer. It also sets 도장이미지 and 바코드문자, which OnPrintPage draws
        ' after this call returns.
        Dim nLine As Integer

        Dim 사번, j, rdz, rget5 As Integer
        Dim 도장사용 As Integer = 0

        ' These fonts are created again on every call and applied to fixed header and footer
        ' cells.
        Dim FontStyle1 As New Font("????", 9.15, FontStyle.Bold)

        Dim FontStyle2 As New Font("????", 9, FontStyle.Regular)
        Dim FontStyle3 As New Font("????", 8, FontStyle.Regular)

        Dim TB0 As TextCellType = New TextCellType
        TB0.WordWrap = True : TB0.Multiline = True

        복사양식지우기()

        With Fp거래표양식.Sheets(0)
            .DefaultStyle.Font = FontStyle2
            .Cells(0, 26).Font = FontStyle3
            .Cells(0, 26).Text = "Copyright (c) 2010 sample (sample@mail.example)"


            rget5 = CInt(util.drVAL(FpS.Cells(LineStr, f.pos("출고번호", True, True)).Text, True))       '출고번호
            사번 = CInt(util.drVAL(FpS.Cells(LineStr, f.pos("사번", True, True)).Text, True))

            ' The barcode text is the part of 종류 taken by util.SUBS from position 3, then "/",
            ' then 출고번호 padded to five digits; for example, number 42 ends in "/00042".
            바코드문자 = util.SUBS(util.STRT(FpS.Cells(LineStr, f.pos("종류", True, True)).Text, "", ""), 3, 10000000) + "/" + util.STRZERO(rget5, 5)

            .Cells(1, 0).Text = FpS.Cells(LineStr, f.pos("년월일", True, True)).Text
            .Cells(1, 0).HorizontalAlignment = CellHorizontalAlignment.Left

            .Cells(0, 18).Font = FontStyle1
            .Cells(2, 0, 7, 1).Font = FontStyle1
            .Cells(2, 8, 7, 9).Font = FontStyle1
            .Cells(4, 4).Font = FontStyle1
            .Cells(7, 3).Font = FontStyle1
            .Cells(4, 14).Font = FontStyle1
            .Cells(7, 13).Font = FontStyle1
            .Cells(8, 0, 8, 23).Font = FontStyle1

            ' The per-employee seal setting is read only with a positive 사번, svRCOMP set and paid
            ' status. Otherwise 도장사용 stays 0 and the p지점이동공급자 path is used.
            If 사번 > 0 And (config.svRCOMP > 0 And MainUt.VIP유료(False)) Then
                '생성에서 설정한 정보 생성 도장을 찍어야 하므로 미리 읽어온다.
                도장사용 = CInt(DBUtil.GuraeRead("도장사용", 사번, False, False))
            End If

            ' Both branches load the seal into 도장이미지 and fill the same supplier cells; they differ
            ' only in the key given to sv공급자대체.
            If 도장사용 > 0 Then

                MainUt.F도장읽기(도장이미지, VatUtil.sv공급자대체("사번", "", "", False, 도장사용))

                .Cells(2, 2, 7, 5).CellType = TB0
                .Cells(2, 2).Text = VatUtil.sv공급자대체("사업자명", "", "", False, 도장사용)
                .Cells(4, 2).Text = VatUtil.sv공급자대체("사업자대표", "", "", False, 도장사용)
                .Cells(4, 6).Text = VatUtil.sv공급자대체("사업자번호", "", "", False, 도장사용)
                .Cells(6, 2).Text = VatUtil.sv공급자대체("사업장주소", "", "", False, 도장사용)
                .Cells(7, 2).Text = VatUtil.sv공급자대체("사업자업태", "", "", False, 도장사용)
                .Cells(7, 5).Text = VatUtil.sv공급자대체("사업자종목", "", "", False, 도장사용)
            Else

                MainUt.F도장읽기(도장이미지, VatUtil.sv공급자대체("사번", p지점이동공급자, "", False, 0))
                .Cells(2, 2, 7, 5).CellType = TB0
                .Cells(2, 2).Text = VatUtil.sv공급자대체("사업자명", p지점이동공급자, "", False, 0)
                .Cells(4, 2).Text = VatUtil.sv공급자대체("사업자대표", p지점이동공급자, "", False, 0)
                .Cells(4, 6).Text = VatUtil.sv공급자대체("사업자번호", p지점이동공급자, "", False, 0)
                .Cells(6, 2).Text = VatUtil.sv공급자대체("사업장주소", p지점이동공급자, "", False, 0)
                .Cells(7, 2).Text = VatUtil.sv공급자대체("사업자업태", p지점이동공급자, "", False, 0)
                .Cells(7, 5).Text = VatUtil.sv공급자대체("사업자종목", p지점이동공급자, "", False, 0)
            End If

            '구매자
            .Cells(2, 10, 7, 19).CellType = TB0
            .Cells(2, 10).Text = FpS.Cells(LineStr, f.pos("구매자명", True, True)).Text
            .Cells(4, 10).Text = FpS.Cells(LineStr, f.pos("구매자대표", True, True)).Text
            ' Setting 1 leaves out the buyer number and widens the representative cell across five
            ' columns.
            If config.svGUMSOSU = 1 Then
                .Cells(4, 10).ColumnSpan = 5
            Else
                .Cells(4, 16).Text = FpS.Cells(LineStr, f.pos("구매자번호", True, True)).Text
            End If
            .Cells(6, 10).Text = FpS.Cells(LineStr, f.pos("구매자주소", True, True)).Text
            .Cells(7, 10).Text = FpS.Cells(LineStr, f.pos("구매자업태", True, True)).Text

            .Cells(7, 15).Text = FpS.Cells(LineStr, f.pos("구매자종목", True, True)).Text

            .Cells(7, 20).Text = "전다/**/전DDS"
            .Cells(7, 20).CellType = TB0

            ' The four balance cells are blanked when the option is off, so figures from the
            ' previous page never remain.
            If config.cfgFPJAN = 1 Then
                .Cells(2, 20, 5, 20).Font = FontStyle1
                .Cells(7, 20).Font = FontStyle1

                .Cells(2, 22).Text = FpS.Cells(LineStr, f.pos("전표누계합", True, True)).Text
                .Cells(3, 22).Text = FpS.Cells(LineStr, f.pos("전잔금합", True, True)).Text
                .Cells(4, 22).Text = FpS.Cells(LineStr, f.pos("영수합", True, True)).Text
                .Cells(5, 22).Text = FpS.Cells(LineStr, f.pos("총잔금합", True, True)).Text
            Else
                .Cells(2, 22).Text = ""
                .Cells(3, 22).Text = ""
                .Cells(4, 22).Text = ""
                .Cells(5, 22).Text = ""
            End If


            ' Work type 38 skips both the usage line in (6,20) and the branch cell (7,22).
            If config.cfgFWORK <> 38 Then
                '용수 사용안함.
                Select Case config.cfgGPR_YONGSU
                    Case 1
                        .Cells(6, 20).Text = "1.???/2.?????/4.DDS/#(???)"
                    Case 2
                        .Cells(6, 20).Text = "월/화/수/목/금/토/일/야간"
                    Case 4
                        .Cells(6, 20).Text = ""
                    Case Else
                        .Cells(6, 20).Text = "일반/" + FpS.Cells(LineStr, f.pos("법인전화", True, True)).Text + "/긴급"
                End Select

                Select Case config.cfgDANGA_PR
                    Case 1
                    Case Else
                        .Cells(7, 22).Text = FpS.Cells(LineStr, f.pos("지점", True, True)).Text
                End Select
            End If


        End With

        nLine = util.IntIF(라인48, 48, 15)
        Dim BackDel As Boolean = False

        Dim arr공백줄 As New ArrayList

        ' Number of item rows actually filled from FpS; mode 2 lowers it to leave room for
        ' reserved lines.
        Dim ksline As Integer = nLine

        If config.cfgKSINIT >= 1 Then

            ' Character N of this order string must be ">" for cfgFCOMPBN to be used.
            Dim rc공급자순서 As String = util.cfgRead( _
            "C:\DR\공백공급자", _
            "공급자순서", "")

            If config.cfgFCOMPB1 <> "" AndAlso _
            config.cfgFCOMPB1 <> "??" AndAlso _
            util.SUBS(rc공급자순서, 1, 1) = ">" Then
                arr공백줄.Add(config.cfgFCOMPB1)
            End If
            If config.cfgFCOMPB2 <> "" AndAlso _
                config.cfgFCOMPB2 <> "??" AndAlso _
                util.SUBS(rc공급자순서, 2, 1) = ">" Then
                arr공백줄.Add(config.cfgFCOMPB2)
            End If
            If config.cfgFCOMPB3 <> "" AndAlso _
                config.cfgFCOMPB3 <> "??" AndAlso _
                util.SUBS(rc공급자순서, 3, 1) = ">" Then
                arr공백줄.Add(config.cfgFCOMPB3)
            End If

            If config.cfgKSINIT = 2 Then
                ' Example: 15 rows with two qualifying lines gives 13 item rows, leaving rows 14
                ' and 15 for the lines.
                ksline = nLine - arr공백줄.Count
            End If

        End If

        With Fp거래표양식.Sheets(0)
            .Cells(9, 0, ksline + 8, 0).HorizontalAlignment = CellHorizontalAlignment.Left
            ' The right-hand column is left-aligned only when phrases are enabled and not set to
            ' move left; otherwise it is right-aligned.
            If util.cfg숫자("문구자동", "문구왼쪽으로", "") = 0 AndAlso _
            util.cfg숫자("문구자동", "문구사용", "") >= 1 Then

                If util.cfg숫자("문구크기", "문구23번째만", "") = 1 Then
                    .Cells(8, 23).Text = " 문구"
                Else
                    .Cells(8, 23).Text = "전자문구"
                End If

                .Cells(9, 11, ksline + 9, 11).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(9, 12, ksline + 9, 12).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(9, 17, ksline + 9, 17).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(9, 23, ksline + 9, 23).HorizontalAlignment = CellHorizontalAlignment.Left

            ElseIf (config.cfgGITEM_EXT = 1 AndAlso (util.cfg숫자("문구자동", "문구왼쪽으로", "") = 1)) And config.x품목란확장_헤더.Count > 0 Then
                Dim arrPrint As String = ""
                For rdz = 0 To config.x품목란확장_헤더.Count - 1
                    If util.drLEFT(config.x품목란확장_헤더(rdz)(0), 1) = "#" Then
                        arrPrint &= util.STRT(config.x품목란확장_헤더(rdz)(0), "#", "")
                    Else
                        arrPrint &= "/" + config.x품목란확장_헤더(rdz)(0)
                    End If
                Next
                .Cells(8, 0).ColumnSpan = .ColumnCount - 1
                .Cells(8, 0).Font = .Cells(9, 0).Font
                .Cells(8, 0).Text = arrPrint
                .Cells(8, 0).HorizontalAlignment = CellHorizontalAlignment.Left

            Else
                .Cells(9, 11, ksline + 9, 11).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(9, 12, ksline + 9, 12).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(9, 17, ksline + 9, 17).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(9, 23, ksline + 9, 23).HorizontalAlignment = CellHorizontalAlignment.Right
            End If

            For rdz = 1 To ksline
                .Cells(rdz + 8, 0).Text = FpS.Cells(LineStr, f.pos("품명" & util.PSTR(rdz), True, True)).Text
                ' The whole row turns red when the colour option is 1 and either the amount or the
                ' VAT is negative; otherwise it is reset to black.
                If util.cfg숫자("금액색변경", "색상", "") = 1 AndAlso _
                (util.drVAL(FpS.Cells(LineStr, f.pos("금액" & util.PSTR(rdz), True, True)).Text, True) < 0 OrElse _
                util.drVAL(FpS.Cells(LineStr, f.pos("부가" & util.PSTR(rdz), True, True)).Text, True) < 0) Then
                    .Rows(rdz + 8).ForeColor = Color.Red
                Else
                    .Rows(rdz + 8).ForeColor = Color.Black
                End If

                If config.cfgGITEM_EXT = 0 Then
                    .Cells(rdz + 8, 11).Text = FpS.Cells(LineStr, f.pos("규격" & util.PSTR(rdz), True, True)).Text

                    Dim RDi1 As Decimal = util.drVAL(FpS.Cells(LineStr, f.pos("수량" & util.PSTR(rdz), True, True)).Text, True)

                    Dim RDi2 As Decimal = util.drVAL(FpS.Cells(LineStr, f.pos("금액" & util.PSTR(rdz), True, True)).Text, True)
                    Dim RDi3 As Decimal = util.drVAL(FpS.Cells(LineStr, f.pos("부가" & util.PSTR(rdz), True, True)).Text, True)
                    Dim 합계문자 As String = FpS.Cells(LineStr, f.pos("합계" & util.PSTR(rdz), True, True)).Text
                    Dim RD99 As Decimal = util.drVAL(합계문자, True)
                    ' A nonzero total forces the total column to be written.
                    Dim bXNo8 As Boolean = (RD99 <> 0)

                    Dim bYES11 As Boolean
                    ' The phrase setting can also force the total column, but only when automatic
                    ' phrases are off.
                    If (util.cfg숫자("문구자동", "문구사용", "") <> 0) OrElse _
                    (util.cfg숫자("문구설정", "문구찍기", "") < 1) Then
                        bYES11 = False
                    Else
                        bYES11 = True
                    End If

                    bYES11 = (bXNo8 Or bYES11)

                    ' With 기타사용 0 and phrases on, the total text fills column 23 whatever the
                    ' price mode does.
                    If util.cfg숫자("기타입력", "기타사용", "") = 0 AndAlso _
                    (util.cfg숫자("문구자동", "문구사용", "") >= 1) Then
                        .Cells(rdz + 8, 23).Text = 합계문자
                    End If

                    Select Case config.cfgDANGA_PR
                        Case 1
                        Case 3
                            If FpS.Cells(LineStr, f.pos("품목" & util.PSTR(rdz), True, True)).Text <> "" Then
                                If RDi1 = 0 Then
                                    RDi2 = 0
                                Else
                                    ' Mode 3 derives the unit price as (VAT + total) / quantity;
                                    ' for example, VAT 200, total 2200 and quantity 4 give 600. A
                                    ' quantity of zero gives 0.
                                    RDi2 = (RDi3 + RD99) / RDi1
                                End If

                                .Cells(rdz + 8, 12).Text = util.TRA(RDi2, config.xxPICPR, "", -1, -1)
                                .Cells(rdz + 8, 17).Text = FpS.Cells(LineStr, f.pos("금액" & util.PSTR(rdz), True, True)).Text
                                If bYES11 Then .Cells(rdz + 8, 23).Text = 합계문자
                            End If
                        Case 4

                            .Cells(rdz + 8, 17).Text = FpS.Cells(LineStr, f.pos("금액" & util.PSTR(rdz), True, True)).Text

                            If bYES11 Then .Cells(rdz + 8, 23).Text = 합계문자

                        Case Else
                            .Cells(rdz + 8, 12).Text = FpS.Cells(LineStr, f.pos("단가" & util.PSTR(rdz), True, True)).Text

                            .Cells(rdz + 8, 17).Text = FpS.Cells(LineStr, f.pos("금액" & util.PSTR(rdz), True, True)).Text
                            If bYES11 Then .Cells(rdz + 8, 23).Text = 합계문자
                    End Select

                    ' A row with an item code but with empty amount, VAT, ratio and total texts
                    ' shows its name across the whole row. Otherwise the fixed column blocks 0-10,
                    ' 11, 12-16, 17-22 and 23-25 are used.
                    If FpS.Cells(LineStr, f.pos("품목" & util.PSTR(rdz), True, True)).Text <> "" AndAlso _
                    FpS.Cells(LineStr, f.pos("금액" & util.PSTR(rdz), True, True)).Text + FpS.Cells(LineStr, f.pos("부가" & util.PSTR(rdz), True, True)).Text + FpS.Cells(LineStr, f.pos("비율" & util.PSTR(rdz), True, True)).Text + FpS.Cells(LineStr, f.pos("합계" & util.PSTR(rdz), True, True)).Text = "" Then
                        '위의 모든 값이 비어 있으면 ....
                        .Cells(rdz + 8, 0).ColumnSpan = .ColumnCount - 1

                    Else
                        .Cells(rdz + 8, 0).ColumnSpan = 11
                        .Cells(rdz + 8, 11).ColumnSpan = 1
                        .Cells(rdz + 8, 12).ColumnSpan = 5

                        .Cells(rdz + 8, 17).ColumnSpan = 6
                        .Cells(rdz + 8, 23).ColumnSpan = 3

                    End If
                Else
                    .Cells(rdz + 8, 0).ColumnSpan = .ColumnCount - 1
                End If

                ' BackDel makes sure only the first fully empty row gets the end-of-list marker.
                If BackDel = False And (.Cells(rdz + 8, 0).Text & _
                   .Cells(rdz + 8, 11).Text & _
                   .Cells(rdz + 8, 12).Text & _
                   .Cells(rdz + 8, 17).Text & _
                   .Cells(rdz + 8, 23).Text).Trim = "" Then
                    ' A custom marker of one character or less after trimming falls back to the
                    ' default text.
                    If config.cfgFORROW_EMP.Trim.Length <= 1 Then
                        .Cells(rdz + 8, 0).Text = "(이하여백)"
                    Else
                        .Cells(rdz + 8, 0).Text = config.cfgFORROW_EMP
                    End If

                    BackDel = True
                End If
            Next rdz

            ' With mode 1, ksline was not reduced, so a reserved line is placed only if its row is
            ' still empty; the end marker may already occupy it.
            If config.cfgKSINIT >= 1 Then
                '이제 공백줄 처리를 해야 한다.
                For j = 0 To arr공백줄.Count - 1
                    '마지막 줄부터 거꾸로 채운다.
                    rdz = nLine - (arr공백줄.Count - 1 - j)

                    ' Example: with two lines and 15 rows, j 0 goes to row 14 and j 1 to row 15,
                    ' keeping their order with the last one at the bottom.
                    If (.Cells(rdz + 8, 0).Text & .Cells(rdz + 8, 11).Text & .Cells(rdz + 8, 12).Text & .Cells(rdz + 8, 17).Text).Trim = "" Then
                        '품명/규격/단가/금액이 비어 있을 때만 찍어준다.
                        .Cells(rdz + 8, 0).ColumnSpan = .ColumnCount - 1
                        .Cells(rdz + 8, 0).Text = arr공백줄(j)
                    End If
                Next
            End If

            If config.cfgFWORK <> 38 Then
                ' The footer row sits directly under the item rows, at row nLine + 9.
                .Cells(nLine + 9, 2).Text = FpS.Cells(LineStr, f.pos("특이사항", True, True)).Text
                .Cells(nLine + 9, 11).Text = FpS.Cells(LineStr, f.pos("영업담당", True, True)).Text
                .Cells(nLine + 9, 0).Font = FontStyle1
                .Cells(nLine + 9, 12).Font = FontStyle1
                .Cells(nLine + 9, 12).HorizontalAlignment = CellHorizontalAlignment.Center
                Select Case config.cfgDANGA_PR
                    Case 1
                    Case Else
                        .Cells(nLine + 9, 17).Text = FpS.Cells(LineStr, f.pos("부가계", True, True)).Text
                        Dim qty As Decimal = util.drVAL(FpS.Cells(LineStr, f.pos("합계계", True, True)).Text, True)
                        ' The total cell is filled from 자동계 only when 합계계 is nonzero.
                        If util.drVAL(CStr(qty), True) <> 0 Then
                            .Cells(nLine + 9, 23).Text = FpS.Cells(LineStr, f.pos("자동계", True, True)).Text
                        Else
                            .Cells(nLine + 9, 23).Text = ""
                        End If
                End Select
            End If

            ' Bottom line under the footer: a contact line in print mode 3, otherwise the account
            ' text, which is also kept in rcu.
            .Cells(nLine + 10, 0).CellType = TB0
            .Cells(nLine + 10, 0).HorizontalAlignment = CellHorizontalAlignment.Left
            If config.cfgPRINT_PR = 3 Then
                .Cells(nLine + 10, 0).Text = "???? : [" & FpS.Cells(LineStr, f.pos("담당자", True, True)).Text.Trim & _
                    "] TEL: " & FpS.Cells(LineStr, f.pos("담당전화", True, True)).Text.Trim & _
                    " / FAX : " & FpS.Cells(LineStr, f.pos("담당팩스", True, True)).Text.Trim & _
                    " / e-mail : " & FpS.Cells(LineStr, f.pos("이메일", True, True)).Text.Trim
            Else
                rcu = FpS.Cells(LineStr, f.pos("계좌정보", True, True)).Text
                .Cells(nLine + 10, 0).Text = rcu
            End If
        End With
    End Sub


    '****************************************************
    ' 폰트 읽기
    '****************************************************
    Public Sub F폰트읽기()

        ' The saved font string holds font entries selected by index; indexes 19 to 23 and 28 are
        ' not read here.
        Dim c섹션 As String = "거래표출력기본설정parameter"

        Dim c정보폰트 As String = "거래표출력설정fontinfo"

        Dim c설정 As String = util.cfgRead(c정보폰트, c섹션, "")   '레지스트리설정에서..

        Dim n As Integer

        With Fp거래표양식.Sheets(0)
            .Cells(2, 2).Font = util.F폰트객체생성(0, c설정)    '사업자명
            .Cells(4, 2).Font = util.F폰트객체생성(1, c설정)    '사업자대표
            .Cells(4, 6).Font = util.F폰트객체생성(2, c설정)    '사업자번호
            .Cells(6, 2).Font = util.F폰트객체생성(3, c설정)    '사업자주소
            .Cells(7, 2).Font = util.F폰트객체생성(4, c설정)    '사업자업태
            .Cells(7, 5).Font = util.F폰트객체생성(5, c설정)    '사업자종목

            .Cells(2, 10).Font = util.F폰트객체생성(6, c설정)    '구매자명
            .Cells(4, 10).Font = util.F폰트객체생성(7, c설정)   '구매자대표
            .Cells(4, 16).Font = util.F폰트객체생성(8, c설정)   '구매자번호
            .Cells(6, 10).Font = util.F폰트객체생성(9, c설정)   '구매자주소
            .Cells(7, 10).Font = util.F폰트객체생성(10, c설정)   '구매자업태
            .Cells(7, 15).Font = util.F폰트객체생성(11, c설정)   '구매자종목

            .Cells(1, 0).Font = util.F폰트객체생성(12, c설정)

            .Cells(2, 22).Font = util.F폰트객체생성(13, c설정)   '전월누계
            .Cells(3, 22).Font = util.F폰트객체생성(14, c설정)   '전잔
            .Cells(4, 22).Font = util.F폰트객체생성(15, c설정)   '금월영수
            .Cells(5, 22).Font = util.F폰트객체생성(16, c설정)   '총잔금
            .Cells(7, 22).Font = util.F폰트객체생성(17, c설정)   '지점
            .Cells(6, 20).Font = util.F폰트객체생성(18, c설정)   '용수...

            ' Last item row: rows 9 to 56 hold 48 lines and rows 9 to 23 hold 15.
            n = util.IntIF(라인48, 56, 23)
            .Cells(9, 0, n, 0).Font = util.F폰트객체생성(24, c설정) '품명 .....
            .Cells(9, 11, n, 11).Font = util.F폰트객체생성(25, c설정) '규격...
            .Cells(9, 12, n, 12).Font = util.F폰트객체생성(26, c설정) '단가...
            .Cells(9, 17, n, 17).Font = util.F폰트객체생성(27, c설정) '금액...

            ' Row n + 2 is the same row as nLine + 10, the bottom line filled by 복사양식가져오기.
            .Cells(n + 2, 0).Font = util.F폰트객체생성(29, c설정) '하단 안내줄
            .Cells(9, 23, n, 23).Font = util.F폰트객체생성(30, c설정) '문구...

        End With
    End Sub

End Class
