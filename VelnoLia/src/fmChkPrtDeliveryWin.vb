Imports System.Drawing.Printing
Imports VelnoLia.MainUt
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports VatUtil

''' <summary>
''' Prints or previews a delivery statement by drawing text over a preprinted form image, placing
''' the same content twice side by side with the second copy shifted 105 mm to the right. A print or
''' preview click first has clsGuraePrt fill the SumMoney collection from Dt, then hands the
''' PrintDocument created on load to the printer or a preview dialog. BeginPrint creates the fonts,
''' PrintPage draws the form, the header and the item lines read from the pipe-separated PrtFile,
''' and EndPrint disposes the fonts. Every position comes from shared row and column helpers working
''' in hundredths of an inch, steered by InitY and PrtfmX, which the page handler moves between the
''' upper form, the lower receipt area and the two copies. When the receipt box is checked, a
''' receipt or deposit slip with the stamp image and totals is drawn on the lower part of the page.
''' </summary>
Public Class fmChkPrtDeliveryWin

    Private ft10 As System.Drawing.Font
    Private ft12 As System.Drawing.Font
    Private ft14 As System.Drawing.Font
    Private ft20 As System.Drawing.Font
    Private SetMargin As Single
    Private B As System.Drawing.Brush = System.Drawing.Brushes.Black
    Private p As System.Drawing.Pen
    Private dr As DataRow
    Private bmp As System.Drawing.Bitmap
    Private intmgn As Single
    ''' <summary>
    ''' Amounts and labels keyed by name, filled by clsGuraePrt.PrintGurae on each button click and
    ''' read by every page-drawing method, so no page may be drawn before a click has refilled it.
    ''' </summary>
    Private SumMoney As Collection
    ''' <summary>
    ''' Vertical pitch of one form row in hundredths of an inch, set on each page to 4.5 mm, about
    ''' 17.72.
    ''' </summary>
    Private PrtLine As Single
    ''' <summary>
    ''' Top of row 1 for intRowY, reset to 9 mm (about 35.43) on each page and moved down by 585 for
    ''' the receipt area.
    ''' </summary>
    Private InitY As Single
    Private TitleY As Single
    ''' <summary>
    ''' Used as the x origin by intRowX, 10 mm (about 39.37), not as a y value.
    ''' </summary>
    Private PrtRowY As Single
    Private Prt3Y As Single
    ''' <summary>
    ''' Horizontal distance from the left copy to the right copy, 105 mm, about 413.39 hundredths of
    ''' an inch.
    ''' </summary>
    Private PrtLnX As Single
    ''' <summary>
    ''' Current horizontal offset added by intRowX: zero for the left copy, PrtLnX for the right,
    ''' and put back to zero after each right-hand call.
    ''' </summary>
    Private PrtfmX As Single
    Private jecho As Integer
    Private newln As Integer
    ''' <summary>
    ''' Shared reader over PrtFile; each item-drawing method reopens it from the start and closes it
    ''' when done.
    ''' </summary>
    Private sr As StreamReader
    Private dToSumSuply, dToSumTax, T2총공급가액합 As Decimal
    ''' <summary>
    ''' Declared WithEvents so the BeginPrint, PrintPage and EndPrint handlers attach as soon as the
    ''' load handler assigns it.
    ''' </summary>
    Private WithEvents _PDoc As PrintDocument
    Private Dt As DataTable

    ''' <summary>
    ''' Enter presses the print button and Esc the cancel button; marking the key handled stops it
    ''' from going any further.
    ''' </summary>
    Private Sub KeyDownProc(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            btPrint.PerformClick()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            btCancel.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub fmChkPrtKevasReal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must exist before either button is clicked, since both hand this document to the preview
        ' or the printer.
        _PDoc = New PrintDocument()
    End Sub

    ''' <summary>
    ''' Edits SetInfo.MiniMemo through fmMemo and writes the text back only when the dialog returns
    ''' OK.
    ''' </summary>
    Private Sub linkMinimemo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim fm As New fmMemo
        fm.tbMemo.Text = SetInfo.MiniMemo
        fm.ShowDialog()
        If fm.DialogResult = Windows.Forms.DialogResult.OK Then
            SetInfo.MiniMemo = fm.tbMemo.Text
        End If
    End Sub

    Private Sub btPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPreview.Click
        Dim cGuraePrt As New clsGuraePrt(Dt)

        ' A new collection on every click keeps values from an earlier run out of this one; when
        ' PrintGurae returns False, nothing is shown.
        SumMoney = New Collection

        If Not cGuraePrt.PrintGurae(SumMoney) Then Exit Sub

        Try

            ' Showing the dialog runs the BeginPrint, PrintPage and EndPrint handlers to render
            ' the page, so exceptions thrown by them reach this handler and appear as a message
            ' with the stack trace.
            Dim PrintPre As New PrintPreviewDialog
            PrintPre.Document = _PDoc
            PrintPre.PrintPreviewControl.Zoom = 1.2
            PrintPre.WindowState = FormWindowState.Maximized
            PrintPre.ShowInTaskbar = True
            PrintPre.ShowDialog()
        Catch xx As Exception
            MsgBox(xx.Message & vbCrLf & xx.StackTrace)
        End Try
    End Sub

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        Dim cGuraePrt As New clsGuraePrt(Dt)
        SumMoney = New Collection

        ' Prints at once with the document's current printer settings, and the form closes whether
        ' or not PrintGurae succeeded.
        If cGuraePrt.PrintGurae(SumMoney) Then
            Dim dia As PrintDialog = New PrintDialog
            dia.Document = _PDoc
            _PDoc.Print()
        End If
        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Setting DialogResult on a modally shown form closes it and reports Cancel to the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Maps a 1-based form row to y: InitY plus (row - 1) pitches plus SetMargin, so row 3 on the
    ''' upper form is 35.43 + 2 × 17.72 = 70.87 plus SetMargin, and 585 more on the receipt area.
    ''' </summary>
    Private Function intRowY(ByVal a As Integer)
        Return InitY + (a - 1) * PrtLine + SetMargin
    End Function

    ''' <summary>
    ''' Maps a column given in millimetres to x: PrtRowY plus the converted millimetres plus the
    ''' copy offset, so column 35 is 39.37 + 137.80 = 177.17 on the left copy and 590.55 on the
    ''' right.
    ''' </summary>
    Private Function intRowX(ByVal a As Integer)
        Return PrtRowY + MmtoPoint(a) + PrtfmX
    End Function

    ''' <summary>
    ''' Fits text to exactly l bytes in code page ks_c_5601-1987, where each Hangul syllable takes
    ''' two bytes and ASCII one, so columns line up in the fixed-pitch font: "AB" with l = 5 gets
    ''' three padding spaces from util.SPACE, and longer text is cut by StrMidB.
    ''' </summary>
    Private Function StrLenFix(ByVal str As String, ByVal l As Integer) As String
        Dim i As Integer
        i = StrLengthB(str)
        If i > l Then
            StrLenFix = StrMidB(str, 0, l)
        Else
            StrLenFix = str & util.SPACE(l - i)
        End If
    End Function

    ''' <summary>
    ''' Takes length bytes from byte offset Start in the same encoding; a length of 0 means the rest
    ''' of the string, and a length beyond the byte array is cut back to the full byte count.
    ''' </summary>
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Dim ASCIIBytes() As Byte
        Try
            length = IIf(length = 0, StrLengthB(str) - Start, length)
            ASCIIBytes = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetBytes(str)
            If ASCIIBytes.Length < length Then
                length = StrLengthB(str)
            End If

            Dim strRet As String = ""
            strRet = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetString(ASCIIBytes, Start, length)

            ' A cut through the middle of a two-byte character decodes to text that is not in the
            ' original, so the last character becomes one space: three Hangul syllables (6 bytes)
            ' cut at 5 bytes return two syllables and a space, still 5 bytes wide.
            If Not str.Contains(strRet) Then
                strRet = strRet.Substring(0, strRet.Length - 1) & util.SPACE(1)
            End If

            Return strRet
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Byte count in ks_c_5601-1987; a null string makes GetByteCount throw, which is caught and
    ''' reported as 0.
    ''' </summary>
    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            StrLengthB = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetByteCount(str)
        Catch ex As Exception
            StrLengthB = 0
        End Try
    End Function

    ''' <summary>
    ''' Draws the only page; the layout fields are set again here because the receipt branch changes
    ''' InitY, and leaving it changed would shift the next page or job.
    ''' </summary>
    Private Sub _PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage
        Dim hdc As IntPtr

        PrtLine = MmtoPoint(4.5!)
        Dim margin As MarginInfo

        '시작 프린트 라인
        PrtRowY = MmtoPoint(10)
        InitY = MmtoPoint(9)
        PrtLnX = MmtoPoint(105)

        newln = 1

        ' The device context is held only long enough for MarginInfo to read the printer margins,
        ' and it must be released before the Graphics can draw again.
        hdc = e.Graphics.GetHdc
        Try
            margin = New MarginInfo(hdc.ToInt32)
        Finally
            e.Graphics.ReleaseHdc(hdc)
        End Try

        ' 단위를 인치 단위로 설정
        e.Graphics.PageUnit = GraphicsUnit.Inch

        ' 눈금의 간격을 1/100 인치로 설정
        e.Graphics.PageScale = 0.01

        ' 기본 좌표점 이동( 이 코드가 없으면 (0,0)부터 시작 )
        e.Graphics.TranslateTransform(-margin.Left, -margin.Top)


        '인쇄
        bmp = My.Resources.Delivery
        ' At 300 dpi DrawImage draws the form image at its physical size in page units, so it
        ' lines up with the millimetre positions used for the text.
        bmp.SetResolution(300, 300)
        e.Graphics.DrawImage(bmp, 1, 1)
        bmp.Dispose()


        ' Without the item file, only the blank form image is printed.
        If File.Exists(PrtFile) = False Then
            Return
        End If

        '공급자(을)
        prtDeliver(e.Graphics, newln)
        ' Item lines go on the left copy while PrtfmX is still zero.
        prtPosNoJumpIp(e.Graphics)

        '공급받는자(갑)
        PrtfmX = PrtLnX
        ' Same header and items again for the right copy; PrtfmX then goes back to zero so the
        ' receipt code starts on the left.
        prtDeliver(e.Graphics, newln)
        prtPosNoJumpIp(e.Graphics)
        PrtfmX = MmtoPoint(0)

        ' Receipt area: InitY moves down 585 hundredths of an inch, so the same row numbers reach
        ' the lower form drawn at y = 585.
        If cbIncReciept.Checked = True Then
            '영수증
            InitY += 585
            ' The value stored under this key picks the layout: a match draws the Ipgum form and
            ' deposit fields, and anything else draws the Youngsu form with the item summary and
            ' totals.
            If SumMoney.Item("영수증") = "영   수   증" Then
                bmp = My.Resources.Ipgum
                bmp.SetResolution(300, 300)
                e.Graphics.DrawImage(bmp, 1, 585)
                bmp.Dispose()
                ' The stamp image, when its file exists, goes 85 mm across and 35 mm down on both
                ' copies of the lower form.
                If IO.File.Exists(MainUt.F도장파일.ToUpper) Then
                    bmp = New Bitmap(MainUt.F도장파일)
                    bmp.SetResolution(300, 300)
                    e.Graphics.DrawImage(bmp, MmtoPoint(85), MmtoPoint(35) + 585)
                    e.Graphics.DrawImage(bmp, MmtoPoint(85) + PrtLnX, MmtoPoint(35) + 585)
                    bmp.Dispose()
                End If
                '공급받는자(을)
                prtIpgum(e.Graphics, newln)

                '공급받는자(갑)
                PrtfmX = PrtLnX '이동
                prtIpgum(e.Graphics, newln)
                PrtfmX = MmtoPoint(0)  '원복
            Else
                bmp = My.Resources.Youngsu
                bmp.SetResolution(300, 300)
                e.Graphics.DrawImage(bmp, 1, 585)
                bmp.Dispose()
                If IO.File.Exists(MainUt.F도장파일.ToUpper) Then
                    bmp = New Bitmap(MainUt.F도장파일)
                    bmp.SetResolution(300, 300)
                    e.Graphics.DrawImage(bmp, MmtoPoint(85), MmtoPoint(35) + 585)
                    e.Graphics.DrawImage(bmp, MmtoPoint(85) + PrtLnX, MmtoPoint(35) + 585)
                    bmp.Dispose()
                End If
                '공급받는자(영수)
                prtYoungsu(e.Graphics, newln)

                '공급받는자(인수)
                PrtfmX = PrtLnX ' 이동
                prtYoungsu(e.Graphics, newln)
                PrtfmX = MmtoPoint(0)  '원복


                ' Without the item file, the receipt is left without its item summary and totals.
                If Not File.Exists(PrtFile) Then
                    e.HasMorePages = False
                    Exit Sub
                End If

                '합계금액...................................
                prtIpTotal(e.Graphics)
                ' Item summary and totals for the right copy, after which the offset is put back.
                PrtfmX = PrtLnX ' 이동
                prtIpTotal(e.Graphics)
                PrtfmX = MmtoPoint(0)  '원복

            End If
        End If
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Fills the receipt's item area from PrtFile, reading until the first line whose first field
    ''' is not DELIVER: the first two records get full two-row entries at rows 18 to 21, and every
    ''' later record is folded into one summary entry.
    ''' </summary>
    Private Sub prtIpTotal(ByVal g As Graphics)
        Dim pcost As String = ""
        Dim pMoney, pVat, tCost As Decimal
        Dim jCount As Integer
        Dim Lno As Integer
        Dim ProdName As String = ""
        Dim rnX As Single
        Dim rnY As Single
        Dim StartLno As Object = 18

        jCount = 0
        pMoney = 0
        pVat = 0
        tCost = 0
        ProdName = ""
        Lno = StartLno
        sr = New StreamReader(PrtFile)

        Dim a() As String
        Dim Line As String
        Using oSW As StreamReader = File.OpenText(PrtFile)
            While sr.Peek > -1
                Line = sr.ReadLine
                ' Every line must split into at least ten fields, since indexes up to 9 are read,
                ' and fields 6 to 9 must convert with CDec or the page fails.
                a = Line.Split("|"c)

                If a(0) <> "DELIVER" Then Exit While

                ' Each full entry takes two rows, so rows below StartLno + 4 hold exactly two
                ' records.
                If Lno < (4 + StartLno) Then
                    '제품목록헤더-------------------
                    rnY = intRowY(Lno)

                    '품목
                    rnX = intRowX(0)
                    prtText(g, StrLenFix(a(1), 20), ft10, B, rnX, rnY, MmtoPoint(34), PrtLine)

                    rnX = intRowX(35)
                    prtTextRight(g, modCommon.NumStr(CDec(a(6))), ft10, B, rnX, rnY, MmtoPoint(11), PrtLine * 2)


                    '규격
                    rnX = intRowX(48)
                    prtTextRight(g, modCommon.NumStr(CDec(a(7))), ft10, B, rnX, rnY, MmtoPoint(13), PrtLine * 2)

                    '수량
                    rnX = intRowX(62)
                    prtTextRight(g, modCommon.NumStr(CDec(a(8)) + CDec(a(9))), ft10, B, rnX, rnY, MmtoPoint(23), PrtLine * 2)


                    Lno = Lno + 1

                    '-----------------------------
                    rnY = intRowY(Lno)
                    rnX = intRowX(4)

                    prtText(g, StrLenFix(a(2), 18), ft10, B, rnX, rnY, MmtoPoint(30), PrtLine)

                    Lno = Lno + 1
                Else
                    ' The first folded record supplies the text of the summary line, while field 6
                    ' and fields 8 plus 9 are summed over all folded records.
                    If jCount = 0 Then
                        pcost = a(1)
                        tCost = CDec(a(7))
                        ProdName = a(2)
                    End If
                    pMoney = pMoney + CDec(a(6))
                    pVat = pVat + (CDec(a(8)) + CDec(a(9)))
                    jCount = jCount + 1
                End If

            End While
        End Using

        sr.Close()

        ' With five records, records 3 to 5 are folded, so jCount is 3 and the summary's second
        ' row carries the count 2.
        If jCount > 0 Then
            '제품목록헤더-------------------
            rnY = intRowY(Lno)

            '품목
            rnX = intRowX(0)
            prtText(g, StrLenFix(pcost, 20), ft10, B, rnX, rnY, MmtoPoint(34), PrtLine)

            rnX = intRowX(35)
            prtTextRight(g, modCommon.NumStr(pMoney), ft10, B, rnX, rnY, MmtoPoint(11), PrtLine * 2)

            '규격
            If jCount = 1 Then
                ' Field 7 is not summed, so it is shown only when a single record was folded.
                rnX = intRowX(48)

                prtTextRight(g, modCommon.NumStr(tCost), ft10, B, rnX, rnY, MmtoPoint(13), PrtLine * 2)

            End If

            '수량
            rnX = intRowX(62)
            prtTextRight(g, modCommon.NumStr(pVat), ft10, B, rnX, rnY, MmtoPoint(23), PrtLine * 2)

            If jCount > 1 Then
                ProdName = "외 " & jCount - 1 & "건"
            End If

            Lno = Lno + 1

            '-----------------------------
            rnY = intRowY(Lno)
            rnX = intRowX(4)

            prtText(g, StrLenFix(ProdName, 18), ft10, B, rnX, rnY, MmtoPoint(30), PrtLine)

        End If
        ' Totals stack upward from row 27: each nonzero amount takes the current row and then
        ' moves Lno up one, so with only 합계금액1 and 광고비1 set they land on rows 27 and 26 with no
        ' gap.
        Lno = 27
        ' Each of these keys must exist in SumMoney, because Collection.Item throws on a missing
        ' key.
        If SumMoney.Item("합계금액1") <> 0D Then

            '합계금액-------------------------
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "합계금액", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item("합계금액1"))) & "원", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)

        End If

        '그외금액...................................
        If SumMoney.Item("미수금1") <> 0D Then
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "미 수 금", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item("미수금1"))) & "원", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
        End If

        If SumMoney.Item("가광고비1") <> 0D Then
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "가 광 고 비", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item("가광고비1"))) & "원", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
        End If

        If SumMoney.Item("광고비1") <> 0D Then
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "광 고 비", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item("광고비1"))) & "원", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
        End If

    End Sub


    ''' <summary>
    ''' Fonts are made per job in GraphicsUnit.World, so their sizes are in page units: ft10 is 0.12
    ''' inch and ft12 0.18 inch, matching the hundredth-inch grid set in PrintPage.
    ''' </summary>
    Private Sub _PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint

        ft10 = New System.Drawing.Font("굴림체", 12, GraphicsUnit.World)
        ft12 = New System.Drawing.Font("굴림체", 18, FontStyle.Bold, GraphicsUnit.World)
        ft14 = New System.Drawing.Font("굴림체", 14, FontStyle.Bold, GraphicsUnit.World)
        ft20 = New System.Drawing.Font("굴림체", 18, GraphicsUnit.World)

    End Sub

    Private Sub _PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        If File.Exists(PrtFile) = False Then
            File.Delete(PrtFile)
        End If
        ' The fonts made in BeginPrint are released here, so a preview and a later print each get
        ' fresh ones.
        ft10.Dispose()
        ft12.Dispose()
        ft14.Dispose()
        ft20.Dispose()
    End Sub

    ''' <summary>
    ''' Fills one copy of the Youngsu form from SumMoney and the VatUtil supplier values at fixed
    ''' rows of the lower form; where it lands depends on the InitY and PrtfmX the caller has set.
    ''' </summary>
    Private Sub prtYoungsu(ByVal g As Graphics, ByVal ln As Integer)
        Dim Lno As Integer
        Dim rnX, rnY As Single

        Lno = 1
        rnX = intRowX(0)
        rnY = intRowY(Lno)
        prtText(g, "" & SumMoney.Item(""), ft10, B, rnX, rnY, MmtoPoint(25), PrtLine)

        Lno = 4
        rnX = intRowX(0)
        rnY = intRowY(Lno)
        prtTextRight(g, SumMoney.Item(""), ft12, B, rnX, rnY, MmtoPoint(68), PrtLine * 2)

        Lno = 6
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        ' Rows 6 to 12 hold supplier fields, centred in boxes whose widths are given in
        ' millimetres; a height of two rows centres the text across both.
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft12, B, rnX, rnY, MmtoPoint(63), PrtLine * 2)

        Lno = 8
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(30), PrtLine * 2)
        rnX = intRowX(59)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(19), PrtLine * 2)

        Lno = 10
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(63), PrtLine * 2)

        Lno = 12
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(24), PrtLine * 2)
        rnX = intRowX(53)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(32), PrtLine * 2)

        Lno = 15
        rnX = intRowX(0)
        rnY = intRowY(Lno)
        prtTextCenter(g, SumMoney.Item(""), ft10, B, rnX, rnY, MmtoPoint(21), PrtLine * 2)
        rnX = intRowX(22)
        ' The amount uses the larger bold ft14 and is right-aligned in a 29 mm box starting at
        ' column 22.
        prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item(""))), ft14, B, rnX, rnY, MmtoPoint(29), PrtLine * 2)

        Lno = 28
        rnX = intRowX(44)
        rnY = intRowY(Lno)
        If SumMoney.Item("") = "" Then
            prtTextCenter(g, "", ft10, B, rnX, rnY, MmtoPoint(10), PrtLine)
        Else
            prtTextCenter(g, SumMoney.Item(""), ft10, B, rnX, rnY, MmtoPoint(10), PrtLine)
        End If
    End Sub

    ''' <summary>
    ''' Fills one copy of the Ipgum form: the same supplier block as prtYoungsu, plus an amount
    ''' drawn one character per box on row 20, two amounts on row 22, and totals stacked from row
    ''' 27.
    ''' </summary>
    Private Sub prtIpgum(ByVal g As Graphics, ByVal ln As Integer)
        Dim Lno, i As Integer
        Dim rnX, rnY As Single
        Dim str As String = ""

        Lno = 1
        rnX = intRowX(0)
        ' The -2 nudges row-1 text two hundredths of an inch upward.
        rnY = intRowY(Lno) - 2
        prtText(g, "" & SumMoney.Item(""), ft10, B, rnX, rnY, MmtoPoint(25), PrtLine)

        Lno = 1
        rnX = intRowX(25)
        rnY = intRowY(Lno) - 2
        prtTextRight(g, "" & SumMoney.Item(""), ft10, B, rnX, rnY, MmtoPoint(60), PrtLine)

        Lno = 4
        rnX = intRowX(0)
        rnY = intRowY(Lno)
        prtTextRight(g, SumMoney.Item(""), ft12, B, rnX, rnY, MmtoPoint(68), PrtLine * 2)

        Lno = 6
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft12, B, rnX, rnY, MmtoPoint(63), PrtLine * 2)

        Lno = 8
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(30), PrtLine * 2)
        rnX = intRowX(59)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(19), PrtLine * 2)

        Lno = 10
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(63), PrtLine * 2)

        Lno = 12
        rnX = intRowX(22)
        rnY = intRowY(Lno)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(24), PrtLine * 2)
        rnX = intRowX(53)
        prtTextCenter(g, VatUtil.sv공급자대체("", "", "", False, 0).Trim(), ft10, B, rnX, rnY, MmtoPoint(32), PrtLine * 2)

        Lno = 16
        rnX = intRowX(0)
        rnY = intRowY(Lno) + 3
        ' rnY already includes +3 and another 3 is added here, so this text sits six hundredths of
        ' an inch below row 16.
        prtTextCenter(g, SumMoney.Item(""), ft12, B, rnX, rnY + 3, MmtoPoint(21), PrtLine * 2)

        Lno = 20
        rnX = intRowX(0)
        rnY = intRowY(Lno)
        str = util.SPACE(10 - Format(SumMoney.Item(""), "").Length).Replace(util.SPACE(1), "") & Format(SumMoney.Item(""), "")
        ' Each character is centred in its own 6.4 mm box starting 22 mm right of the row's left
        ' edge, so character 3 sits at rnX + 86.61 + 3 × 25.20 = rnX + 162.20.
        For i = 0 To str.Length - 1
            prtTextCenter(g, str.Substring(i, 1), ft12, B, rnX + MmtoPoint(22) + MmtoPoint(6.4!) * i, rnY, MmtoPoint(6.4!), PrtLine * 2)
        Next

        Lno = 22
        rnX = intRowX(14)
        rnY = intRowY(Lno)
        prtTextCenter(g, modCommon.NumStr(CDec(SumMoney.Item(""))), ft12, B, rnX, rnY + 3, MmtoPoint(27), PrtLine * 1)

        Lno = 22
        rnX = intRowX(58)
        rnY = intRowY(Lno)
        prtTextCenter(g, modCommon.NumStr(CDec(SumMoney.Item(""))), ft12, B, rnX, rnY + 3, MmtoPoint(27), PrtLine * 1)

        ' Same bottom-up stacking from row 27 as in prtIpTotal.
        Lno = 27
        If SumMoney.Item("") <> 0D Then
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item(""))) & "", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
        End If

        If SumMoney.Item("") <> 0D Then
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item(""))) & "", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
        End If

        If SumMoney.Item("") <> 0D Then
            rnY = intRowY(Lno)
            rnX = intRowX(35)
            Lno = Lno - 1
            prtTextRight(g, "", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
            rnX = intRowX(56)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item(""))) & "", ft10, B, rnX, rnY, MmtoPoint(20), PrtLine)
        End If
    End Sub

    ''' <summary>
    ''' Draws the statement header for one copy: the recipient block on rows 3 to 8, the supplier
    ''' block on rows 10 to 15, the memo on row 17, the carrier and cost lines on row 20, and
    ''' optionally two amounts on rows 28 and 29; the caller's PrtfmX picks the copy.
    ''' </summary>
    Private Sub prtDeliver(ByVal g As Graphics, ByVal ln As Integer)
        Dim Lno As Integer
        Dim rnX, rnY As Single
        Dim sLine As String = ""

        Lno = 1
        rnX = intRowX(0)
        ' The -4 nudges these two header lines four hundredths of an inch upward.
        rnY = intRowY(Lno) - 4
        prtTextRight(g, "" & SumMoney.Item(""), ft10, B, rnX + MmtoPoint(60), rnY, MmtoPoint(25), PrtLine)

        Lno = 2
        rnX = intRowX(0)
        rnY = intRowY(Lno) - 4
        prtTextRight(g, "" & SumMoney.Item(""), ft10, B, rnX + MmtoPoint(25), rnY, MmtoPoint(60), PrtLine)

        Lno = 3
        rnX = intRowX(1)
        rnY = intRowY(Lno)
        prtText(g, modCommon.SetInfo.ToCompanyD, ft12, B, rnX, rnY, MmtoPoint(84), PrtLine * 2)

        sLine = ""
        ' Address parts and the phone number are added only when they hold more than whitespace,
        ' and the four-row box lets the combined text wrap over rows 5 to 8.
        If modCommon.SetInfo.ToJusoD.Trim().Length > 0 Then
            sLine = "" & modCommon.SetInfo.ToJusoD
        End If
        If modCommon.SetInfo.ToJuso2D.Trim().Length > 0 Then
            sLine = sLine & "" & modCommon.SetInfo.ToJuso2D
        End If
        If modCommon.SetInfo.ToTelD.Trim().Length > 0 Then
            sLine = sLine & "" & modCommon.SetInfo.ToTelD
        End If

        Lno = 5
        rnX = intRowX(1)
        rnY = intRowY(Lno)
        prtText(g, sLine, ft10, B, rnX, rnY, MmtoPoint(85), PrtLine * 4)

        Lno = 10
        rnX = intRowX(1)
        rnY = intRowY(Lno)
        prtText(g, modCommon.SetInfo.companyD, ft12, B, rnX, rnY, MmtoPoint(85), PrtLine * 2)

        sLine = "" & modCommon.SetInfo.JusoD
        sLine = sLine & "" & modCommon.SetInfo.telD

        Lno = 12
        rnX = intRowX(1)
        rnY = intRowY(Lno)
        prtText(g, sLine, ft10, B, rnX, rnY, MmtoPoint(84), PrtLine * 4)

        Lno = 17
        rnX = intRowX(7)
        rnY = intRowY(Lno)
        prtText(g, modCommon.SetInfo.DVMemo, ft10, B, rnX, rnY, MmtoPoint(78), PrtLine * 3)

        sLine = ""
        If modCommon.SetInfo.DVCompany.Trim().Length > 0 Then
            sLine = "" & modCommon.SetInfo.DVCompany
        End If
        If modCommon.SetInfo.DVTel.Trim().Length > 0 Then
            If sLine.Length > 0 Then
                sLine &= ""
            End If
            sLine = sLine & "" & modCommon.SetInfo.DVTel
        End If

        Lno = 20
        rnX = intRowX(7)
        ' The +8 moves the carrier line eight hundredths of an inch down within row 20, the same
        ' offset as the cost line beside it.
        rnY = intRowY(Lno) + 8
        prtText(g, sLine, ft10, B, rnX, rnY, MmtoPoint(38), PrtLine * 2)

        sLine = ""
        If modCommon.SetInfo.DVCost.Trim().Length > 0 Then
            sLine = modCommon.SetInfo.DVCost & ""
        End If
        If modCommon.SetInfo.DVKind.TrimEnd().Length > 0 Then
            sLine = sLine & "" & modCommon.SetInfo.DVKind & ""
        End If

        Lno = 20
        rnX = intRowX(53)
        rnY = intRowY(Lno) + 8
        prtTextCenter(g, sLine, ft10, B, rnX, rnY, MmtoPoint(32), PrtLine * 2)

        ' The two amounts are drawn only when DVPrintGUM is set.
        If modCommon.SetInfo.DVPrintGUM Then
            Lno = 28
            rnX = intRowX(14)
            rnY = intRowY(Lno)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item(""))), ft14, B, rnX, rnY, MmtoPoint(32), PrtLine * 1)

            Lno = 29
            rnX = intRowX(14)
            rnY = intRowY(Lno)
            prtTextRight(g, modCommon.NumStr(CDec(SumMoney.Item(""))), ft14, B, rnX, rnY, MmtoPoint(32), PrtLine * 1)
        End If
    End Sub

    ''' <summary>
    ''' Lists item records from modCommon.PrtFile under the header, drawing nothing unless
    ''' DVPrintDetail or DVPrintList is set: the first record gets a full entry at rows 24 and 25,
    ''' and the rest fold into one summary entry at rows 26 and 27.
    ''' </summary>
    Private Sub prtPosNoJumpIp(ByVal g As Graphics)
        If Not modCommon.SetInfo.DVPrintDetail And Not modCommon.SetInfo.DVPrintList Then
            Return
        End If

        Dim Lno As Integer
        Dim tCost As Decimal
        Dim jCount As Integer
        Dim pMoney, pVat As Decimal
        Dim rnX, rnY As Single
        Dim StartLno As Object
        Dim a() As String
        Dim Line, ProdName As String
        Dim pcost As String = ""

        StartLno = 24
        jCount = 0
        pMoney = 0
        pVat = 0
        tCost = 0
        ProdName = ""
        Lno = StartLno
        sr = New StreamReader(modCommon.PrtFile)

        Using oSW As StreamReader = File.OpenText(modCommon.PrtFile)
            While sr.Peek > -1
                Line = sr.ReadLine
                a = Line.Split("|"c)

                If a(0) <> "" Then Exit While

                ' With StartLno at 24, only one record fits before the summary rows; with three
                ' records, the first is listed and the other two fold, giving jCount 2 and a count
                ' of 1 on the summary's second row.
                If Lno < (2 + StartLno) Then
                    rnY = intRowY(Lno)
                    rnX = intRowX(0)
                    prtText(g, StrLenFix(a(1), 20), ft10, B, rnX, rnY, MmtoPoint(34), PrtLine)

                    rnX = intRowX(35)
                    prtTextRight(g, modCommon.NumStr(CDec(a(6))), ft10, B, rnX, rnY, MmtoPoint(11), PrtLine * 2)

                    ' List mode shows only field 6, and detail mode adds field 7 and the sum of
                    ' fields 8 and 9.
                    If modCommon.SetInfo.DVPrintDetail Then
                        rnX = intRowX(48)
                        prtTextRight(g, modCommon.NumStr(CDec(a(7))), ft10, B, rnX, rnY, MmtoPoint(13), PrtLine * 2)

                        rnX = intRowX(62)
                        prtTextRight(g, modCommon.NumStr(CDec(a(8)) + CDec(a(9))), ft10, B, rnX, rnY, MmtoPoint(23), PrtLine * 2)
                    End If

                    Lno = Lno + 1

                    rnY = intRowY(Lno)
                    rnX = intRowX(4)
                    prtText(g, StrLenFix(a(2), 18), ft10, B, rnX, rnY, MmtoPoint(30), PrtLine)

                    Lno = Lno + 1
                Else
                    If jCount = 0 Then
                        pcost = a(1)
                        tCost = CDec(a(7))
                        ProdName = a(2)
                    End If
                    pMoney = pMoney + CDec(a(6))
                    pVat = pVat + (CDec(a(8)) + CDec(a(9)))
                    jCount = jCount + 1
                End If
            End While
        End Using

        sr.Close()

        If jCount > 0 Then
            rnY = intRowY(Lno)
            rnX = intRowX(0)
            prtText(g, StrLenFix(pcost, 20), ft10, B, rnX, rnY, MmtoPoint(34), PrtLine)

            ' When both flags are set, detail mode wins.
            If modCommon.SetInfo.DVPrintDetail Then
                rnX = intRowX(35)
                prtTextRight(g, modCommon.NumStr(pMoney), ft10, B, rnX, rnY, MmtoPoint(11), PrtLine * 2)

                If jCount = 1 Then
                    rnX = intRowX(48)
                    prtTextRight(g, modCommon.NumStr(tCost), ft10, B, rnX, rnY, MmtoPoint(13), PrtLine * 2)
                End If

                rnX = intRowX(62)
                prtTextRight(g, modCommon.NumStr(pVat), ft10, B, rnX, rnY, MmtoPoint(23), PrtLine * 2)
            ElseIf modCommon.SetInfo.DVPrintList Then
                rnX = intRowX(35)
                prtTextRight(g, modCommon.NumStr(pMoney), ft10, B, rnX, rnY, MmtoPoint(11), PrtLine * 2)
            End If

            If jCount > 1 Then
                ProdName = "" & jCount - 1 & ""
            End If

            Lno = Lno + 1

            rnY = intRowY(Lno)
            rnX = intRowX(4)
            prtText(g, StrLenFix(ProdName, 18), ft10, B, rnX, rnY, MmtoPoint(30), PrtLine)
        End If
    End Sub

    ''' <summary>
    ''' Converts millimetres to hundredths of an inch, the page unit set in PrintPage: 25.4 mm gives
    ''' 100, and 4.5 mm gives about 17.72.
    ''' </summary>
    Private Function MmtoPoint(ByVal mm As Single) As Single
        Return CSng(mm / 25.4 * 100)
    End Function

    ''' <summary>
    ''' One inch gives 100 page units.
    ''' </summary>
    Private Function InchtoPoint(ByVal inch As Single) As Single
        Return inch * 100
    End Function

    ''' <summary>
    ''' Inverse of MmtoPoint: 100 page units give 25.4 mm.
    ''' </summary>
    Private Function PointtoMm(ByVal pt As Single) As Single
        Return CSng(pt / 100 * 25.4)
    End Function

    Private Function PointtoInch(ByVal pt As Single) As Single
        Return pt / 100
    End Function

    ''' <summary>
    ''' All text helpers draw inside a rectangle with vertical centring, so a height of PrtLine * 2
    ''' centres text across two rows; this one also centres horizontally.
    ''' </summary>
    Private Sub prtTextCenter(ByVal g As Graphics, ByVal s As String, ByVal ft As Font, ByVal br As Brush, ByVal rect As RectangleF)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(s, ft, br, rect, sf)
    End Sub

    Private Sub prtTextCenter(ByVal g As Graphics, ByVal s As String, ByVal ft As Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim rect As New RectangleF(x, y, w, h)
        prtTextCenter(g, s, ft, br, rect)
    End Sub

    ''' <summary>
    ''' Far alignment right-justifies, so amounts line up at the right edge of their box.
    ''' </summary>
    Private Sub prtTextRight(ByVal g As Graphics, ByVal s As String, ByVal ft As Font, ByVal br As Brush, ByVal rect As RectangleF)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(s, ft, br, rect, sf)
    End Sub

    Private Sub prtTextRight(ByVal g As Graphics, ByVal s As String, ByVal ft As Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim rect As New RectangleF(x, y, w, h)
        prtTextRight(g, s, ft, br, rect)
    End Sub

    ''' <summary>
    ''' Near alignment left-justifies; text wider than the box wraps inside the rectangle and is
    ''' clipped at its height.
    ''' </summary>
    Private Sub prtText(ByVal g As Graphics, ByVal s As String, ByVal ft As Font, ByVal br As Brush, ByVal rect As RectangleF)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(s, ft, br, rect, sf)
    End Sub

    Private Sub prtText(ByVal g As Graphics, ByVal s As String, ByVal ft As Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim rect As New RectangleF(x, y, w, h)
        prtText(g, s, ft, br, rect)
    End Sub

    ''' <summary>
    ''' CInt rounds each coordinate to a whole page unit before drawing.
    ''' </summary>
    Private Sub prtRect(ByVal g As Graphics, ByVal pn As Pen, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        g.DrawRectangle(p, CInt(x), CInt(y), CInt(w), CInt(h))
    End Sub

End Class
