Option Explicit Off
Option Strict Off
Imports System.IO
''' <summary>
''' Lets the user preview or print a one-page slip with two matching halves, built from transaction
''' data. Previewkey and PrintKey first fill the shared printData collection through clsGuraePrt,
''' then hand _PDoc (created in Load) to a preview or print dialog. The _PDoc handlers run in order:
''' BeginPrint creates the fonts, PrintPage draws, and EndPrint disposes the fonts. PrintPage lays
''' down a background resource and draws either the deposit layout or the receipt layout twice, the
''' second copy shifted right by partOffset; for the receipt it adds item lines read from PrtFile.
''' Positions are given in millimetres, converted to hundredths of an inch, and placed on a grid of
''' text rows through SetHeight and SetWidth.
''' </summary>
Public Class fmAskPrtRecieptWin
    Dim fntNormal As Font
    Dim fntBold As Font
    Dim fntBoldSmall As Font
    Dim fntLarge As Font
    Dim extraSpace As Single
    Dim txtBrush As Brush = Brushes.Black
    Dim linePen As Pen
    Dim curRow As DataRow
    Dim printImage As Bitmap
    Dim dpiScale As Single
    ''' <summary>
    ''' Key/value data filled by clsGuraePrt.PrintGurae before each job and read by every Draw
    ''' routine during PrintPage.
    ''' </summary>
    Dim printData As Collection
    ''' <summary>
    ''' Height of one text row, 4.5 mm, about 17.72 hundredths of an inch, set at the start of each
    ''' PrintPage.
    ''' </summary>
    Dim lineHeight As Single
    Dim baseLeft As Single
    Dim baseTop As Single
    Dim baseRight As Single
    ''' <summary>
    ''' Horizontal distance between the two halves of the page: 105 mm, about 413.39 hundredths of
    ''' an inch.
    ''' </summary>
    Dim partOffset As Single
    ''' <summary>
    ''' Added by SetWidth to every x position. It is zero for the first half, partOffset while the
    ''' second half is drawn, and is reset to zero afterwards so the next page or job starts at the
    ''' left.
    ''' </summary>
    Dim offsetX As Single
    Dim offsetY As Single
    Dim pageCount As Integer
    Dim partNo As Integer
    Dim prtReader As System.IO.StreamReader
    Dim sumAmount1 As Decimal
    Dim sumAmount2 As Decimal
    Dim sumAmount3 As Decimal
    Dim guraeRow As DataRow
    Dim hasGuraeInfo As Boolean
    ''' <summary>
    ''' Declared WithEvents, so assigning a new PrintDocument in Load also attaches the Handles
    ''' _PDoc routines below.
    ''' </summary>
    pRIVATE WithEvents _PDoc As System.Drawing.Printing.PrintDocument
    Dim guraeTable As DataTable

    ''' <summary>
    ''' pDT is the slip (ILSelectDT) that is handed to clsGuraePrt for printing.
    ''' </summary>
    Public Sub New(ByVal pDT As DataTable)
        InitializeComponent()
        guraeTable = pDT
    End Sub

    ''' <summary>
    ''' Setting this marks that a row was supplied; Previewkey and PrintKey then pass it on to
    ''' clsGuraePrt before building printData.
    ''' </summary>
    Public WriteOnly Property GuraeInfo() As DataRow
        Set(ByVal value As DataRow)
            hasGuraeInfo = True
            guraeRow = value
        End Set
    End Property

    pRIVATE Sub fmAskPrtCheck_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter prints and Escape cancels; marking the key handled stops it from being processed
        ' further.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call PrintKey()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            Call CancleKey()
            e.Handled = True
        End If
    End Sub
    Public Overrides Sub Previewkey()
        ' The sums are cleared and printData is rebuilt on every call, so a second preview never
        ' reuses data from an earlier job.
        If Not NI(5200) Then Exit Sub
        sumAmount1 = 0
        sumAmount2 = 0
        sumAmount3 = 0
        Dim ghos As clsGuraePrt = New clsGuraePrt(guraeTable)
        printData = New Collection
        If hasGuraeInfo = True Then
            ghos.GuraeInfo = guraeRow
        End If
        ' The preview opens only when PrintGurae reports success; otherwise the form's
        ' DialogResult is left unchanged.
        If ghos.PrintGurae(printData) = True Then
            Try
                Dim RECEIPTPREVIEW As New PrintPreviewDialog
                RECEIPTPREVIEW.Document = _PDoc
                ' Zoom 1.5 shows the page at 150 percent in the maximized preview window.
                RECEIPTPREVIEW.PrintPreviewControl.Zoom = 1.5
                RECEIPTPREVIEW.WindowState = FormWindowState.Maximized
                RECEIPTPREVIEW.ShowInTaskbar = True
                RECEIPTPREVIEW.ShowDialog()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                ' Any failure while previewing is shown with its stack trace, and the form returns
                ' Abort instead of OK.
                MsgBox(ex.Message & TWD(1041406) & ex.StackTrace)
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            End Try
        End If
    End Sub
    Public Overrides Sub PrintKey()
        If Not NI(5204) Then Exit Sub
        sumAmount1 = 0
        sumAmount2 = 0
        sumAmount3 = 0
        Dim ghos As clsGuraePrt = New clsGuraePrt(guraeTable)
        printData = New Collection
        If hasGuraeInfo = True Then
            ghos.GuraeInfo = guraeRow
        End If
        ' Because the dialog's Document is set to _PDoc, its PrinterSettings are the document's
        ' own, so setting the printer name below also redirects _PDoc.Print.
        If ghos.PrintGurae(printData) = True Then
            Dim RECEIPTPRINT As New PrintDialog
            RECEIPTPRINT.Document = _PDoc
            ' A non-blank preset printer name prints at once with no dialog; with a blank name the
            ' user picks a printer, and cancelling the dialog skips printing.
            If SetInfo.PrtNameGurae.Trim.Length > 0 Then
                RECEIPTPRINT.PrinterSettings.PrinterName = SetInfo.PrtNameGurae
                _PDoc.Print()
            Else
                Dim rtn As DialogResult
                rtn = RECEIPTPRINT.ShowDialog()

                If rtn = Windows.Forms.DialogResult.OK Then
                    _PDoc.Print()
                End If
            End If
        End If
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    pRIVATE Sub fmAskPrtCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.pnMsg.TitleText = TWD(1041414)
        ' _PDoc exists only after Load has run, so Previewkey and PrintKey depend on the form
        ' having been loaded first.
        _PDoc = New Printing.PrintDocument

    End Sub
    pRIVATE Function SetHeight(ByVal Line As Integer) As Object
        ' Row numbers start at 1. For example, row 18 gives 35.43 + 17 × 17.72 ≈ 336.7 hundredths
        ' of an inch below the origin, plus offsetY.
        Return (baseTop + (Line - 1) * lineHeight + offsetY)
    End Function
    pRIVATE Function SetWidth(ByVal Width As Integer) As Object
        ' Width is a millimetre offset from the 10 mm left base. For example, SetWidth(35) gives
        ' 39.37 + 137.80 = 177.17, plus offsetX when the second half is drawn.
        Return (baseLeft + Xml2dpi(Width) + offsetX)
    End Function
    Private Function FixLengthB(ByVal Str As String, ByVal Len As Integer) As String
        ' Lengths are byte counts under the encoding StrLengthB uses, not character counts. Longer
        ' text is cut by StrMidB; shorter text gets util.SPACE(Len - L), for example 6 for a
        ' 14-byte string when Len is 20.
        Dim L As Integer = StrLengthB(Str)
        If L > Len Then
            Return StrMidB(Str, 0, Len)
        Else
            Return Str & util.SPACE((Len - L))
        End If
    End Function
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Try
            Dim eucJpEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(TWD(1041490))
            Dim unicodeString As String = str
            Dim unicodebytes() As Byte
            ' A length of 0 means "to the end", computed as the byte count minus Start.
            length = IIf(length = 0, StrLengthB(str) - Start, length)
            unicodebytes = eucJpEncoding.GetBytes(unicodeString)
            If unicodebytes.Length < length Then
                length = StrLengthB(str)
            End If

            Dim dst As String = ""
            ' The string is encoded with one encoding and a byte slice of it is decoded with
            ' another, so a cut can fall inside a multibyte character.
            dst = System.Text.Encoding.GetEncoding(TWD(1041506)).GetString(unicodebytes, Start, length)

            ' If the decoded piece no longer occurs in the original string, its last character is
            ' taken to be a broken fragment and is replaced by util.SPACE(1), which keeps the
            ' width.
            If str.Contains(dst) = False Then
                dst = dst.Substring(0, dst.Length - 1) + util.SPACE(1)
            End If
            Return dst
        Catch ex As Exception

            ' On any error the user sees the full exception text and an empty string is returned,
            ' which FixLengthB passes through without padding.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            ' When the encoding lookup or the count fails, 0 is returned, so FixLengthB then pads
            ' the full requested width.
            Return System.Text.Encoding.GetEncoding(TWD(1041522)).GetByteCount(str)

        Catch ex As Exception

            Return 0
        End Try
    End Function

    pRIVATE Sub _PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage
        If NI(5208) Then Exit Sub
        lineHeight = Xml2dpi(4.5)
        Dim Line As Single = 0                 '줄번호
        Dim Height As Single = 0               '라인의 높이
        Dim Width As Single = 0                '포괄적인 폭
        Dim lWidth As Single = 0               '금액앞폭
        Dim rWidth As Single = 0               '금액뒤폭
        Dim argi As Single = 0

        baseLeft = Xml2dpi(10)
        Dim one As Single
        Dim notcare As Single
        baseTop = Xml2dpi(9)
        partOffset = Xml2dpi(105)
        partNo = 1
        Dim hdc As System.IntPtr
        ' GetHdc locks the Graphics object, so the handle is released in Finally before any
        ' drawing below. Drawing while the handle is held would fail.
        hdc = e.Graphics.GetHdc

        Dim margininfoHead As MarginInfo

        Try
            margininfoHead = New MarginInfo(hdc.ToInt32)
        Finally
            e.Graphics.ReleaseHdc(hdc)
        End Try
        ' Inch with scale 0.01 makes one page unit equal one hundredth of an inch, the unit that
        ' Xml2dpi produces.
        e.Graphics.PageUnit = GraphicsUnit.Inch
        e.Graphics.PageScale = 0.01

        ' Shifts the origin back by margininfoHead's Left and Top, so layout positions are
        ' measured from that point rather than from the printable-area corner.
        e.Graphics.TranslateTransform(-margininfoHead.Left, -margininfoHead.Top)
        ' The printData entry chooses between two layouts: the Ipgum background with the deposit
        ' part, or the Youngsu background with the receipt part and item lines.
        If printData.Item(TWD(1041538)) = TWD(1041550) Then
            printImage = My.Resources.Ipgum
            ' With the resolution set to 300 dpi, the image is drawn at the physical size that
            ' resolution implies, not at one page unit per pixel.
            printImage.SetResolution(300, 300)
            e.Graphics.DrawImage(printImage, 1, 1)
            If System.IO.File.Exists(F도장파일()) = True Then
                printImage.Dispose()
                printImage = New Bitmap(F도장파일)
                printImage.SetResolution(300, 300)
                ' The stamp file, when present, is stamped once in each half, at 85 mm across and
                ' 35 mm down and again 105 mm further right.
                e.Graphics.DrawImage(printImage, Xml2dpi(85), Xml2dpi(35))
                e.Graphics.DrawImage(printImage, Xml2dpi(85) + partOffset, Xml2dpi(35))
            End If
            printImage.Dispose()
            DrawDepositPart(e.Graphics, partNo)
            ' The same part is drawn a second time with offsetX set to partOffset, producing the
            ' right-hand copy, and offsetX is then restored to zero.
            offsetX = partOffset
            DrawDepositPart(e.Graphics, partNo)
            offsetX = Xml2dpi(0)
            ' Both layouts always fit on one page, so no further PrintPage call is requested.
            e.HasMorePages = False

        Else
            printImage = My.Resources.Youngsu
            printImage.SetResolution(300, 300)
            e.Graphics.DrawImage(printImage, 1, 1)
            If System.IO.File.Exists(F도장파일()) = True Then
                printImage.Dispose()
                printImage = New Bitmap(F도장파일)
                printImage.SetResolution(300, 300)
                e.Graphics.DrawImage(printImage, Xml2dpi(85), Xml2dpi(35))
                e.Graphics.DrawImage(printImage, Xml2dpi(85) + partOffset, Xml2dpi(35))
            End If
            printImage.Dispose()

            DrawReceiptPart(e.Graphics, partNo)
            offsetX = partOffset
            DrawReceiptPart(e.Graphics, partNo)
            offsetX = Xml2dpi(0)
            ' Without PrtFile the receipt ends after the two header parts, and no item lines are
            ' drawn.
            If System.IO.File.Exists(PrtFile) = False Then
                e.HasMorePages = False
                Exit Sub
            End If
            DrawItemLines(e.Graphics)
            offsetX = partOffset
            DrawItemLines(e.Graphics)
            offsetX = Xml2dpi(0)
            e.HasMorePages = False

        End If

    End Sub

    pRIVATE Sub DrawItemLines(ByVal g As Graphics)
        If Not NI(5212) Then Exit Sub
        Dim s As String = ""

        Dim Left As Single
        Dim Top As Single
        ' Item lines start at row 18. Only rows 18 to 21 are used for full lines, which gives two
        ' records of two rows each.
        Dim k As Object = 18
        Dim irow As Integer = 0
        Dim kg As Decimal = 0
        Dim kg2 As Decimal = 0
        Dim kg3 As Decimal = 0
        Dim remark As String = ""
        Dim i As Integer
        i = k
        prtReader = New StreamReader(PrtFile)
        Dim Str() As String
        Dim Temp As String
        Using sr As StreamReader = File.OpenText(PrtFile)
            ' Reading stops at the first line whose first pipe-separated field differs from the
            ' expected marker, or at the end of the file.
            Do While prtReader.Peek() > -1
                Temp = prtReader.ReadLine()
                Str = Temp.Split("|"c)
                If Str(0) <> TWD(1041562) Then Exit Do
                ' The first two records are each drawn in full on two rows. Every later record is
                ' only accumulated: field 6 into kg, fields 8 and 9 into kg2, and the text fields
                ' and field 7 of the first such record are kept.
                If i < 4 + k Then
                    Top = SetHeight(i)

                    Left = SetWidth(0)
                    DrawLeft(g, FixLengthB(Str(1), 20), fntNormal, txtBrush, Left, Top, Xml2dpi(34), lineHeight)
                    Left = SetWidth(35)
                    DrawRight(g, NumStr(CDec(Str(6))), fntNormal, txtBrush, Left, Top, Xml2dpi(11), lineHeight * 2)
                    Left = SetWidth(48)
                    DrawRight(g, NumStr(CDec(Str(7))), fntNormal, txtBrush, Left, Top, Xml2dpi(13), lineHeight * 2)
                    Left = SetWidth(62)
                    ' The third column shows the sum of fields 8 and 9 of the record.
                    DrawRight(g, NumStr(CDec(Str(8)) + CDec(Str(9))), fntNormal, txtBrush, Left, Top, Xml2dpi(23), lineHeight * 2)
                    i = i + 1
                    Top = SetHeight(i)

                    Left = SetWidth(4)
                    DrawLeft(g, FixLengthB(Str(2), 18), fntNormal, txtBrush, Left, Top, Xml2dpi(30), lineHeight)
                    i = i + 1
                Else
                    If irow = 0 Then
                        remark = Str(1)
                        kg3 = CDec(Str(7))
                        s = Str(2)
                    End If
                    kg = kg + CDec(Str(6))
                    kg2 = kg2 + CDec(Str(8)) + CDec(Str(9))
                    irow = irow + 1
                End If
            Loop
        End Using
        prtReader.Close()
        ' Leftover records are shown as one combined line at the next free row. For example, with
        ' five records, rows 18 to 21 hold the first two and rows 22 and 23 hold the total of the
        ' other three.
        If irow > 0 Then
            Top = SetHeight(i)
            Left = SetWidth(0)
            DrawLeft(g, FixLengthB(remark, 20), fntNormal, txtBrush, Left, Top, Xml2dpi(34), lineHeight)
            Left = SetWidth(35)
            DrawRight(g, NumStr(kg), fntNormal, txtBrush, Left, Top, Xml2dpi(11), lineHeight * 2)
            ' The field 7 value is shown only when exactly one record was combined, since a single
            ' record's value can't stand for several.
            If irow = 1 Then
                Left = SetWidth(48)
                DrawRight(g, NumStr(kg3), fntNormal, txtBrush, Left, Top, Xml2dpi(13), lineHeight * 2)
            End If
            Left = SetWidth(62)
            DrawRight(g, NumStr(kg2), fntNormal, txtBrush, Left, Top, Xml2dpi(23), lineHeight * 2)
            If irow > 1 Then
                ' With several combined records, the second row text becomes a count of the extra
                ' records. For example, 3 combined records gives 2 in the text.
                s = "외 " & (irow - 1) & "건"
            End If
            i = i + 1
            Top = SetHeight(i)
            Left = SetWidth(4)
            DrawLeft(g, FixLengthB(s, 18), fntNormal, txtBrush, Left, Top, Xml2dpi(30), lineHeight)
        End If

        ' Summary lines fill upward from row 27: each non-zero entry takes the current row and
        ' moves i up one row, so the shown entries stack without gaps at rows 27, 26 and 25.
        i = 27
        If printData.Item(TWD(1041584)) <> 0 Then
            Top = SetHeight(i)
            Left = SetWidth(35)
            i = i - 1
            DrawRight(g, TWD(1041596), fntNormal, txtBrush, Left, Top, Xml2dpi(20), lineHeight)
            Left = SetWidth(56)
            DrawRight(g, NumStr(CDec(printData.Item(TWD(1041612)))) & TWD(1041624), fntNormal, txtBrush, Left, Top, Xml2dpi(20), lineHeight)
        End If
        If printData.Item(TWD(1041630)) <> 0 Then
            Top = SetHeight(i)
            Left = SetWidth(35)
            i = i - 1
            DrawRight(g, TWD(1041642), fntNormal, txtBrush, Left, Top, Xml2dpi(20), lineHeight)
            Left = SetWidth(56)
            DrawRight(g, NumStr(CDec(printData.Item(TWD(1041658)))) & TWD(1041670), fntNormal, txtBrush, Left, Top, Xml2dpi(20), lineHeight)
        End If

        If printData.Item(TWD(1041676)) <> 0 Then
            Top = SetHeight(i)
            Left = SetWidth(35)
            i = i - 1
            DrawRight(g, TWD(1041688), fntNormal, txtBrush, Left, Top, Xml2dpi(20), lineHeight)
            Left = SetWidth(56)
            DrawRight(g, NumStr(CDec(printData.Item(TWD(1041704)))) & TWD(1041716), fntNormal, txtBrush, Left, Top, Xml2dpi(20), lineHeight)
        End If

    End Sub
    pRIVATE Sub _PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint
        ' Font sizes are in World units, so under the 0.01-inch page scale a size of 12 draws text
        ' 0.12 inch tall. The fonts exist only between BeginPrint and EndPrint of each job.
        fntNormal = New Font(TWD(1041722), 12, GraphicsUnit.World)
        fntBold = New Font(TWD(1041732), 18, FontStyle.Bold, GraphicsUnit.World)
        fntBoldSmall = New Font(TWD(1041746), 14, FontStyle.Bold, GraphicsUnit.World)
        fntLarge = New Font(TWD(1041760), 18, GraphicsUnit.World)
    End Sub
    pRIVATE Sub _PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        If System.IO.File.Exists(PrtFile) Then
            System.IO.File.Delete(PrtFile)
        End If
        ' Fonts are recreated in every BeginPrint, so disposing them here does not affect a later
        ' preview or print.
        fntNormal.Dispose()
        fntBold.Dispose()
        fntBoldSmall.Dispose()
        fntLarge.Dispose()
    End Sub
    pRIVATE Sub DrawReceiptPart(ByVal g As Graphics, ByVal part As Integer)
        If NI(5216) Then Exit Sub
        Dim remark As String = ""
        Dim irow As Integer

        Dim Left As Single
        Dim top As Single
        irow = 1
        Left = SetWidth(0)
        top = SetHeight(irow)
        ' Every receipt position is computed through SetWidth and SetHeight, so the same calls
        ' serve both halves depending on offsetX.
        DrawLeft(g, "<" & printData.Item(TWD(1041782)), fntNormal, txtBrush, Left, top, Xml2dpi(25), lineHeight)
        irow = 4
        Left = SetWidth(0)
        top = SetHeight(irow)
        DrawRight(g, printData.Item(TWD(1041792)), fntBold, txtBrush, Left, top, Xml2dpi(68), lineHeight * 2)
        irow = 6
        Left = SetWidth(22)
        top = SetHeight(irow)
        ' Company details from SetInfo are trimmed and centered in fixed boxes, each two rows
        ' high.
        DrawCenter(g, SetInfo.CompNo.Trim, fntBold, txtBrush, Left, top, Xml2dpi(63), lineHeight * 2)
        irow = 8
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.Company.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(30), lineHeight * 2)

        Left = SetWidth(59)
        DrawCenter(g, SetInfo.CompMan.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(19), lineHeight * 2)
        irow = 10
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.CompJuso.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(63), lineHeight * 2)
        irow = 12
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.CompUp.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(24), lineHeight * 2)

        Left = SetWidth(53)
        DrawCenter(g, SetInfo.CompJong.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(32), lineHeight * 2)
        irow = 15
        Left = SetWidth(0)
        top = SetHeight(irow)
        DrawCenter(g, printData.Item(TWD(1041800)), fntNormal, txtBrush, Left, top, Xml2dpi(21), lineHeight * 2)
        Left = SetWidth(22)
        DrawRight(g, NumStr(CDec(printData.Item(TWD(1041814)))), fntBoldSmall, txtBrush, Left, top, Xml2dpi(29), lineHeight * 2)
        irow = 28
        Left = SetWidth(44)
        top = SetHeight(irow)
        ' Row 28 is left blank when the printData entry equals the comparison value; otherwise the
        ' entry is centered there.
        If printData.Item(TWD(1041824)) = TWD(1041836) Then
            DrawCenter(g, "", fntNormal, txtBrush, Left, top, Xml2dpi(10), lineHeight)
        Else
            DrawCenter(g, printData.Item(TWD(1041856)), fntNormal, txtBrush, Left, top, Xml2dpi(10), lineHeight)
        End If
    End Sub
    pRIVATE Sub DrawDepositPart(ByVal g As Graphics, ByVal part As Integer)
        If Not NI(5220) Then Exit Sub
        Dim remark As String = ""
        Dim irow As Integer

        Dim Left As Single
        Dim top As Single
        irow = 1
        Left = SetWidth(0)
        ' The first-row texts are raised by 2 page units, which is 0.02 inch, above the normal row
        ' position.
        top = SetHeight(irow) - 2
        DrawLeft(g, "<" & printData.Item(TWD(1041880)), fntNormal, txtBrush, Left, top, Xml2dpi(25), lineHeight)
        irow = 1
        Left = SetWidth(25)
        top = SetHeight(irow) - 2
        DrawRight(g, "<" & printData.Item(TWD(1041898)), fntNormal, txtBrush, Left, top, Xml2dpi(60), lineHeight)

        irow = 4
        Left = SetWidth(0)
        top = SetHeight(irow)
        DrawRight(g, printData.Item(TWD(1041910)), fntBold, txtBrush, Left, top, Xml2dpi(68), lineHeight * 2)
        irow = 6
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.CompNo.Trim, fntBold, txtBrush, Left, top, Xml2dpi(63), lineHeight * 2)
        irow = 8
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.Company.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(30), lineHeight * 2)

        Left = SetWidth(59)
        DrawCenter(g, SetInfo.CompMan.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(19), lineHeight * 2)
        irow = 10
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.CompJuso.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(63), lineHeight * 2)
        irow = 12
        Left = SetWidth(22)
        top = SetHeight(irow)
        DrawCenter(g, SetInfo.CompUp.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(24), lineHeight * 2)

        Left = SetWidth(53)
        DrawCenter(g, SetInfo.CompJong.Trim, fntNormal, txtBrush, Left, top, Xml2dpi(32), lineHeight * 2)
        irow = 16
        Left = SetWidth(0)
        top = SetHeight(irow) + 3
        ' Top has already been lowered by 3 page units, and another 3 are added here, so this text
        ' sits 0.06 inch below row 16.
        DrawCenter(g, printData.Item(TWD(1041918)), fntBold, txtBrush, Left, top + 3, Xml2dpi(21), lineHeight * 2)
        irow = 20
        Left = SetWidth(0)
        top = SetHeight(irow)
        ' Builds a string of at least 10 characters: the filler count is 10 minus the length of
        ' the first formatted entry, and each filler is util.SPACE(1) replaced by the padding
        ' text, followed by the second formatted entry.
        remark = util.SPACE(10 - (Format(printData.Item(TWD(1041932)), TWD(1041942)).Length)).Replace(util.SPACE(1), TWD(1041958)) & Format(printData.Item(TWD(1041964)), TWD(1041974))
        ' Each character is drawn centered in its own 6.4 mm cell, starting 22 mm from the part's
        ' left. For example, cell 3 starts at 22 + 19.2 = 41.2 mm.
        For i As Integer = 0 To remark.Length - 1
            DrawCenter(g, remark.Substring(i, 1), fntBold, txtBrush, Left + Xml2dpi(22) + Xml2dpi(6.4) * i, top, Xml2dpi(6.4), lineHeight * 2)
        Next
        irow = 22
        Left = SetWidth(14)
        top = SetHeight(irow)
        DrawCenter(g, NumStr(CDec(printData.Item(TWD(1041990)))), fntBold, txtBrush, Left, top + 3, Xml2dpi(27), lineHeight * 1)

        irow = 22
        Left = SetWidth(58)
        top = SetHeight(irow)
        DrawCenter(g, NumStr(CDec(printData.Item(TWD(1042000)))), fntBold, txtBrush, Left, top + 3, Xml2dpi(27), lineHeight * 1)

        ' Same upward stacking from row 27 as in DrawItemLines: each non-zero entry uses the
        ' current row, then moves one row up.
        irow = 27

        If printData.Item(TWD(1042010)) <> 0 Then
            top = SetHeight(irow)
            Left = SetWidth(35)
            irow = irow - 1
            DrawRight(g, TWD(1042022), fntNormal, txtBrush, Left, top, Xml2dpi(20), lineHeight)
            Left = SetWidth(56)
            DrawRight(g, NumStr(CDec(printData.Item(TWD(1042038)))) & TWD(1042050), fntNormal, txtBrush, Left, top, Xml2dpi(20), lineHeight)
        End If
        If printData.Item(TWD(1042056)) <> 0 Then
            top = SetHeight(irow)
            Left = SetWidth(35)
            irow = irow - 1
            DrawRight(g, TWD(1042068), fntNormal, txtBrush, Left, top, Xml2dpi(20), lineHeight)
            Left = SetWidth(56)
            DrawRight(g, NumStr(CDec(printData.Item(TWD(1042084)))) & TWD(1042096), fntNormal, txtBrush, Left, top, Xml2dpi(20), lineHeight)

        End If
        If printData.Item(TWD(1042102)) <> 0 Then
            top = SetHeight(irow)
            Left = SetWidth(35)
            irow = irow - 1
            DrawRight(g, TWD(1042114), fntNormal, txtBrush, Left, top, Xml2dpi(20), lineHeight)
            Left = SetWidth(56)
            DrawRight(g, NumStr(CDec(printData.Item(TWD(1042130)))) & TWD(1042142), fntNormal, txtBrush, Left, top, Xml2dpi(20), lineHeight)

        End If
    End Sub

    pRIVATE Function Xml2dpi(ByVal xml As Single) As Single
        ' Millimetres to hundredths of an inch. For example, 25.4 mm gives 100, and 105 mm gives
        ' about 413.39.
        Return (xml / 25.4 * 100)
    End Function
    pRIVATE Function DPI2Xml(ByVal xml As Single) As Single
        Return xml * 100
    End Function
    pRIVATE Function Int2mm(ByVal i As Single) As Single
        ' Inverse of Xml2dpi: hundredths of an inch to millimetres, so 100 gives 25.4.
        Return (i / 100 * 25.4)
    End Function
    pRIVATE Function ml2dpi(ByVal i As Single) As Single
        Return i / 100
    End Function


    Private Sub DrawStringCenter(ByVal g As Graphics, ByVal str As String, ByVal font As Font, ByVal b As System.Drawing.Brush, ByVal rr As RectangleF)
        ' Text is centered both horizontally and vertically in the rectangle.
        Dim sf As System.Drawing.StringFormat = New System.Drawing.StringFormat()
        sf.Alignment = System.Drawing.StringAlignment.Center
        sf.LineAlignment = System.Drawing.StringAlignment.Center
        g.DrawString(str, font, b, rr, sf)

    End Sub
    Private Sub DrawCenter(ByVal g As Graphics, ByVal str As String, ByVal font As Font, ByVal b As System.Drawing.Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim rect As New System.Drawing.RectangleF(x, y, w, h)
        Call DrawStringCenter(g, str, font, b, rect)
    End Sub
    Private Sub DrawStringRight(ByVal g As Graphics, ByVal str As String, ByVal font As Font, ByVal b As System.Drawing.Brush, ByVal rr As RectangleF)
        Dim sf As System.Drawing.StringFormat = New System.Drawing.StringFormat()
        ' Far alignment puts the text against the right edge of the box, so amounts line up at
        ' their right edge.
        sf.Alignment = System.Drawing.StringAlignment.Far
        sf.LineAlignment = System.Drawing.StringAlignment.Center
        g.DrawString(str, font, b, rr, sf)

    End Sub
    Private Sub DrawRight(ByVal g As Graphics, ByVal str As String, ByVal font As Font, ByVal b As System.Drawing.Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim rect As New System.Drawing.RectangleF(x, y, w, h)
        Call DrawStringRight(g, str, font, b, rect)
    End Sub
    Private Sub DrawStringLeft(ByVal g As Graphics, ByVal str As String, ByVal font As Font, ByVal b As System.Drawing.Brush, ByVal rr As RectangleF)
        Dim sf As System.Drawing.StringFormat = New System.Drawing.StringFormat()
        ' Near alignment puts the text against the left edge, vertically centered in the row box.
        sf.Alignment = System.Drawing.StringAlignment.Near
        sf.LineAlignment = System.Drawing.StringAlignment.Center
        g.DrawString(str, font, b, rr, sf)

    End Sub
    Private Sub DrawLeft(ByVal g As Graphics, ByVal str As String, ByVal font As Font, ByVal b As System.Drawing.Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim rect As New System.Drawing.RectangleF(x, y, w, h)
        Call DrawStringLeft(g, str, font, b, rect)
    End Sub
    Private Sub DrawBox(ByVal g As Graphics, ByVal p As System.Drawing.Pen, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        ' CInt rounds each coordinate to a whole page unit, which is one hundredth of an inch.
        g.DrawRectangle(linePen, CInt(x), CInt(y), CInt(w), CInt(h))

    End Sub

End Class
