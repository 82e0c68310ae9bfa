Imports dNet
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing.Text
Imports VelnoLia.modCommon



Public Class fmChkPrtGurae

    ''' <summary>
    ''' Made in PDoc_BeginPrint and disposed in PDoc_EndPrint, so they exist only while a print or
    ''' preview run is going.
    ''' </summary>
    Private fontBody As Font, fontTitle As Font, fontBold As Font, fontLarge As Font
    Private lineHeight As Single
    Private textBrush As Brush = Brushes.Black
    Private linePen As Pen
    Private rowData As DataRow
    Private bmp As System.Drawing.Bitmap
    Private cellGap As Single
    ''' <summary>
    ''' Filled by clsGuraePrt.PrintGurae before each print or preview, then read by string key in
    ''' PrintHeader and PageCount.
    ''' </summary>
    Private printData As Collection


    ''' <summary>
    ''' Set at the start of each page, in hundredths of an inch. RowY adds yOffset to every row, and
    ''' yOffset is switched to copyOffset to draw the second copy and then reset to 0.
    ''' </summary>
    Private rowHeight, leftMargin, topMargin, copyOffset, yOffset As Single
    Private rowsPerPage, pageNo As Integer
    ''' <summary>
    ''' Shared across PrintPage calls so pages continue through the same file; opened in BeginPrint
    ''' and closed in EndPrint.
    ''' </summary>
    Private reader As StreamReader

    ''' <summary>
    ''' Page sums added up by PrintLine, drawn by PrintTotals, and cleared after each page.
    ''' </summary>
    Private totalAmt, bs002Sum As Decimal


    Private bs003Sum As Decimal
    ''' <summary>
    ''' Made in Load; WithEvents lets the Handles clauses below attach the print events.
    ''' </summary>
    Private WithEvents _PDoc As System.Drawing.Printing.PrintDocument
    Private dtGurae As DataTable

    ''' <summary>
    ''' pDT is the slip (ILSelectDT) that is handed to clsGuraePrt for printing.
    ''' </summary>
    Public Sub New(ByVal pDT As DataTable)
        InitializeComponent()
        dtGurae = pDT
    End Sub

    ''' <summary>
    ''' Enter and Esc click the buttons, so the keys run exactly the same code as the mouse.
    ''' </summary>
    Private Sub fmChkPrtGurae_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            btPrint.PerformClick()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(27) Then
            btCancel.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub fmChkPrtGurae_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        _PDoc = New System.Drawing.Printing.PrintDocument
        ' Restores the seal choices that FormClosing saved.
        cbGuraeFrom.Checked = SetInfo.PrtGuraeFrom
        cbGuraeTo.Checked = SetInfo.PrtGuraeTo
    End Sub

    Private Sub llMemo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim frm As New fmMemo
        frm.tbMemo.Text = SetInfo.MiniMemo
        frm.ShowDialog()
        If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
            SetInfo.MiniMemo = frm.tbMemo.Text
        End If
    End Sub

    ''' <summary>
    ''' Builds printData first and shows nothing if PrintGurae returns False. The printer dialog
    ''' comes before the preview, so the preview uses the chosen printer, and cancelling it ends
    ''' here. Showing the preview runs BeginPrint, PrintPage and EndPrint just as a print does.
    ''' </summary>
    Private Sub btPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPreview.Click
        Dim prt As New clsGuraePrt(dtGurae)
        printData = New Collection
        If prt.PrintGurae(printData) Then
            Try
                Dim dlg As PrintDialog
                Dim preview As New PrintPreviewDialog
                dlg = New PrintDialog
                dlg.Document = _PDoc
                Dim result As System.Windows.Forms.DialogResult = dlg.ShowDialog()
                If result = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                preview.Document = _PDoc
                preview.PrintPreviewControl.Zoom = 1.2
                preview.WindowState = FormWindowState.Maximized
                preview.ShowInTaskbar = True
                preview.ShowDialog()
            Catch ex As Exception
                ' Exceptions from the print events raised during the preview are shown here with
                ' their stack trace.
                MsgBox(ex.Message + "" + ex.StackTrace, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Closes the form whether or not anything printed; closing deletes the line file.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrint.Click
        Dim prt As New clsGuraePrt(dtGurae)
        printData = New Collection
        If prt.PrintGurae(printData) Then
            Dim dlg As New PrintDialog
            dlg.Document = _PDoc
            Dim result As System.Windows.Forms.DialogResult = dlg.ShowDialog()
            If result = System.Windows.Forms.DialogResult.OK Then
                ' Runs BeginPrint, then PrintPage while HasMorePages is True, then EndPrint.
                _PDoc.Print()
            End If
        End If
        Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' On a modal form, setting DialogResult closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Rows are numbered from 1, so row 1 sits at topMargin, and yOffset shifts the whole layout
    ''' down for the second copy. For example, rowHeight 4.14 mm is about 16.30 units and topMargin
    ''' 22 mm is about 86.61 units, so row 11 comes to 86.61 + 10 × 16.30 ≈ 249.6; adding copyOffset
    ''' (143 mm ≈ 563.0) gives about 812.6.
    ''' </summary>
    Private Function RowY(ByVal row As Integer) As Object
        Return topMargin + (row - 1) * rowHeight + yOffset
    End Function

    ''' <summary>
    ''' The column is a distance in millimetres from the left margin, converted to hundredths of an
    ''' inch. For example, ColX(94) is 8 mm + 94 mm = 102 mm ≈ 401.6 units.
    ''' </summary>
    Private Function ColX(ByVal col As Integer) As Object
        Return leftMargin + MmToUnit(col)
    End Function

    ''' <summary>
    ''' Pads or cuts by encoded byte count rather than character count, so the fixed-width fields in
    ''' a line keep their columns even when characters take more than one byte. For example, text of
    ''' 10 bytes with byteLen 30 gets 20 spaces; text longer than byteLen is cut through StrMidB.
    ''' </summary>
    Private Function PadB(ByVal text As String, ByVal byteLen As Integer) As String
        Dim result As String
        Dim byteCount As Integer = StrLengthB(text)
        If byteCount > byteLen Then
            result = StrMidB(text, 0, byteLen)
        Else
            result = text + util.SPACE(byteLen - byteCount)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Substring by byte position: Start is a zero-based offset into the encoded bytes, and a
    ''' length of 0 means the rest of the string. If the byte array is shorter than the requested
    ''' length, the whole string's byte count is used. Any exception shows a message box and returns
    ''' an empty string.
    ''' </summary>
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Dim bytes() As Byte
        Dim result As String
        Try
            length = IIf(length = 0, StrLengthB(str) - Start, length)
            bytes = System.Text.Encoding.GetEncoding("").GetBytes(str)
            If bytes.Length < length Then
                length = StrLengthB(str)
            End If
            Dim part As String = ""
            part = System.Text.Encoding.GetEncoding("").GetString(bytes, Start, length)
            ' A byte cut can split a multibyte character, so the decoded piece no longer appears
            ' in the source. In that case its last character is swapped for one space, keeping the
            ' piece's length in characters unchanged.
            If Not str.Contains(part) Then
                part = part.Substring(0, part.Length - 1) + util.SPACE(1)
            End If
            result = part
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            result = ""
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Counts bytes in the same encoding that StrMidB uses, so PadB's measuring and cutting agree;
    ''' any exception yields 0, and PadB then pads the full width.
    ''' </summary>
    Public Function StrLengthB(ByVal str As String) As Integer
        Dim count As Integer
        Try
            count = System.Text.Encoding.GetEncoding("").GetByteCount(str)
        Catch ex As Exception
            count = 0
        End Try
        Return count
    End Function

    ''' <summary>
    ''' When both seals are checked, every header, line and total is drawn a second time copyOffset
    ''' lower on the same sheet.
    ''' </summary>
    Private Function IsBothChecked() As Boolean
        If cbGuraeFrom.Checked And cbGuraeTo.Checked Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Runs once per page and draws the seal forms, headers, up to 14 item lines and the page
    ''' totals. It continues reading from the shared reader, so each page picks up where the last
    ''' one stopped.
    ''' </summary>
    Private Sub PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage


        rowHeight = MmToUnit(4.14)
        ' The loop test i + 1 < rowsPerPage stops after 14 lines, so the item rows run from 11 to
        ' 24 and stay clear of the totals on row 27.
        rowsPerPage = 15

        Dim i As Integer

        leftMargin = MmToUnit(8)
        topMargin = MmToUnit(22)
        copyOffset = MmToUnit(143)
        ' Incremented before the header is drawn, so the first page prints as 1; BeginPrint resets
        ' the count for each run.
        pageNo += 1
        Dim hdc As New IntPtr
        Dim mInfo As MarginInfo

        ' MarginInfo is built from the device context handle. The handle is released in Finally
        ' before any drawing, because the Graphics object cannot draw while its handle is held.
        hdc = e.Graphics.GetHdc()
        Try
            mInfo = New MarginInfo(hdc.ToInt32())
        Finally
            e.Graphics.ReleaseHdc(hdc)
        End Try

        ' Together these make one page unit equal 1/100 inch, the unit MmToUnit returns. The
        ' translation subtracts the hard margins so that coordinates are measured from the paper
        ' edge rather than from the printable area.
        e.Graphics.PageUnit = GraphicsUnit.Inch
        e.Graphics.PageScale = 0.01
        e.Graphics.TranslateTransform(-mInfo.Left, -mInfo.Top)

        bmp = My.Resources.blank300
        bmp.SetResolution(300, 300)
        e.Graphics.DrawImage(bmp, 1, 1)
        bmp.Dispose()

        ' Vertical position of the next seal form, starting at 5 units. After the first seal is
        ' drawn it moves down by copyOffset, so with both boxes checked the second form lands on
        ' the lower half. If only cbGuraeTo is checked, its form goes at the top.
        Dim gura As Single = 5
        If cbGuraeFrom.Checked Then
            bmp = My.Resources.gr_to
            bmp.SetResolution(300, 300)
            e.Graphics.DrawImage(bmp, 1, gura)
            bmp.Dispose()
            ' The stamp image is drawn at 74 mm by 25 mm inside each form, and only when its file
            ' exists.
            If File.Exists(MainUt.F도장파일().ToUpper) Then
                bmp = New System.Drawing.Bitmap(MainUt.F도장파일())
                bmp.SetResolution(300, 300)
                e.Graphics.DrawImage(bmp, MmToUnit(74), MmToUnit(25) + gura)
                bmp.Dispose()
            End If
            gura = gura + copyOffset
        End If
        If cbGuraeTo.Checked Then
            bmp = My.Resources.gr_from
            bmp.SetResolution(300, 300)
            e.Graphics.DrawImage(bmp, 1, gura)
            bmp.Dispose()
            If File.Exists(MainUt.F도장파일().ToUpper) Then
                bmp = New System.Drawing.Bitmap(MainUt.F도장파일())
                bmp.SetResolution(300, 300)
                e.Graphics.DrawImage(bmp, MmToUnit(74), MmToUnit(25) + gura)
                bmp.Dispose()
            End If
        End If
        lineHeight = fontBody.GetHeight(e.Graphics)

        i = 0

        ' The first header uses yOffset 0; the field starts at zero and is set back to zero after
        ' every second-copy drawing.
        PrintHeader(e.Graphics, pageNo)
        If IsBothChecked() Then
            yOffset = copyOffset
            PrintHeader(e.Graphics, pageNo)
        End If
        yOffset = MmToUnit(0)

        ' Without a line file the page ends after the headers, and because HasMorePages is left
        ' False, printing stops here.
        If Not File.Exists(PrtFile) Then Exit Sub

        Using sr As StreamReader = File.OpenText(PrtFile)
            ' Lines come from the reader opened in BeginPrint, not from the stream opened by
            ' Using.
            Do While i + 1 < rowsPerPage And reader.Peek() > -1
                Dim line As String = reader.ReadLine()
                PrintLine(e.Graphics, line, i)
                If IsBothChecked() Then
                    yOffset = copyOffset
                    ' The second copy passes addTotal False, so every line is added to the sums
                    ' only once.
                    PrintLine(e.Graphics, line, i, False)
                End If
                yOffset = MmToUnit(0)
                i += 1
            Loop
            ' Totals are drawn after the lines and then reset to zero, so each page shows only its
            ' own sums.
            PrintTotals(e.Graphics)
            If IsBothChecked() Then
                yOffset = copyOffset
                PrintTotals(e.Graphics)
            End If
            yOffset = MmToUnit(0)
            totalAmt = 0
            bs002Sum = 0
            bs003Sum = 0
            ' Peek returns -1 at end of file; any remaining line makes the print system call
            ' PrintPage again.
            If reader.Peek <> -1 Then
                e.HasMorePages = True
                Return
            End If
            e.HasMorePages = False
        End Using
    End Sub
    ''' <summary>
    ''' Draws the page sums on row 27, two rows high in bold, in the same columns (94, 139 and 171
    ''' mm) that PrintLine uses for the matching item amounts.
    ''' </summary>
    Private Sub PrintTotals(ByVal g As Graphics)
        '금액합계
        Dim amtx, amty As Single
        Dim row As Integer
        amtx = 0.0
        amty = 0.0

        row = 27
        amtx = ColX(94)
        amty = RowY(row)
        DrawRightAt(g, NumStr(totalAmt), fontBold, textBrush, amtx, amty, MmToUnit(20), rowHeight * 2)

        amtx = ColX(139)
        DrawRightAt(g, NumStr(bs002Sum), fontBold, textBrush, amtx, amty, MmToUnit(30), rowHeight * 2)

        amtx = ColX(171)
        DrawRightAt(g, NumStr(bs003Sum), fontBold, textBrush, amtx, amty, MmToUnit(24), rowHeight * 2)

    End Sub
    ''' <summary>
    ''' Each line is pipe-separated, with field 0 picking the layout. The row is lineIndex + 11, so
    ''' the first line lands on row 11. Fields are indexed up to 9, so a line with fewer than ten
    ''' fields throws.
    ''' </summary>
    Private Sub PrintLine(ByVal g As Graphics, ByVal text As String, ByVal lineIndex As Integer, _
        Optional ByVal addTotal As Boolean = True)

        Dim i As Integer
        Dim aStr As String
        Dim x, y As Single

        Dim anVal, asVal As Decimal
        asVal = 0
        anVal = 0

        Dim bs002, bs003 As Decimal
        bs002 = 0
        bs003 = 0
        i = lineIndex + 11
        Dim lines() As String
        lines = text.Split("|")

        ' "BY" rows show the name in field 1 and a single amount at 63 mm, which is the sum of
        ' fields 8 and 9. For example, "1200" and "300" print NumStr(1500).
        If lines(0) = "BY" Then
            aStr = PadB(lines(1), 30)
            y = RowY(i)
            x = ColX(0)
            i += 1
            DrawLeftAt(g, aStr, fontBody, textBrush, x, y, MmToUnit(92), rowHeight)
            ' A non-numeric field, an empty one included, counts as 0.
            If IsNumeric(lines(8)) Then
                bs002 = lines(8)
            Else
                bs002 = 0
            End If

            If IsNumeric(lines(9)) Then
                bs003 = lines(9)
            Else
                bs003 = 0
            End If
            x = ColX(63)
            DrawRightAt(g, "" + NumStr(bs002 + bs003), fontBody, textBrush, x, y, MmToUnit(30), rowHeight)

        Else
            ' Other rows join field 1 (30 bytes), "-", field 2 (20 bytes), one space and field 4
            ' (12 bytes). Fields 6 to 9 are each drawn in their own column only when they are
            ' non-empty and numeric.
            aStr = PadB(lines(1), 30)
            aStr = aStr + "-" + PadB(lines(2), 20)
            aStr = aStr + util.SPACE(1) + PadB(lines(4), 12)
            y = RowY(i)
            x = ColX(0)
            i += 1
            DrawLeftAt(g, aStr, fontBody, textBrush, x, y, MmToUnit(92), rowHeight)


            If lines(6) <> "" Then
                If IsNumeric(lines(6)) Then
                    anVal = CDec(lines(6))
                    x = ColX(94)
                    DrawRightAt(g, NumStr(anVal), fontBody, textBrush, x, y, MmToUnit(20), rowHeight)
                End If
            End If
            If lines(7) <> "" Then
                If IsNumeric(lines(7)) Then
                    asVal = CDec(lines(7))
                    x = ColX(116)
                    DrawRightAt(g, NumStr(asVal), fontBody, textBrush, x, y, MmToUnit(21), rowHeight)
                End If
            End If
            If lines(8) <> "" Then
                If IsNumeric(lines(8)) Then
                    bs002 = CDec(lines(8))
                    x = ColX(139)
                    DrawRightAt(g, NumStr(bs002), fontBody, textBrush, x, y, MmToUnit(30), rowHeight)
                End If
            End If

            If lines(9) <> "" Then
                If IsNumeric(lines(9)) Then
                    bs003 = CDec(lines(9))
                    x = ColX(171)
                    DrawRightAt(g, NumStr(bs003), fontBody, textBrush, x, y, MmToUnit(24), rowHeight)
                End If
            End If
        End If

        ' Only item rows (not "BY") on the first copy feed the page sums.
        If addTotal And lines(0) <> "BY" Then
            totalAmt = totalAmt + anVal
            bs002Sum = bs002Sum + bs002
            bs003Sum = bs003Sum + bs003
        End If
    End Sub
    ''' <summary>
    ''' Each print or preview run starts again at page 0 with a new reader at the first line of the
    ''' file. Fonts use World units, which are the page units here, so size 12 is 0.12 inch.
    ''' </summary>
    Private Sub PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint
        pageNo = 0
        reader = New StreamReader(PrtFile)

        fontBody = New Font(ChrW(54616) + ChrW(47700) + ChrW(44256) + ChrW(46357), 12, GraphicsUnit.World)
        fontTitle = New Font(ChrW(48148) + ChrW(53461) + ChrW(52404), 18, FontStyle.Bold, GraphicsUnit.World)
        fontBold = New Font(ChrW(54616) + ChrW(47700) + ChrW(44256) + ChrW(46357), 14, FontStyle.Bold, GraphicsUnit.World)
        fontLarge = New Font(ChrW(48148) + ChrW(53461) + ChrW(52404), 18, GraphicsUnit.World)
    End Sub
    ''' <summary>
    ''' Closes the reader so the line file can be deleted when the form closes. Fonts are disposed
    ''' here and made again by the next BeginPrint.
    ''' </summary>
    Private Sub PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        reader.Close()
        fontBody.Dispose()                   'Font의 Dispose 메서드로 리소스 해제
        fontTitle.Dispose()               'Font의 Dispose 메서드로 리소스 해제
        fontBold.Dispose()
        fontLarge.Dispose()               'Font의 Dispose 메서드로 리소스 해제
    End Sub
    Private Sub PDoc_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles _PDoc.QueryPageSettings
    End Sub

    ''' <summary>
    ''' Ceiling division: a nonzero remainder adds one page to the integer quotient, and an exact
    ''' fit uses the plain quotient. For example, 31 with perPage 15 gives 31 \ 15 + 1 = 3, and 30
    ''' gives 2. The values are late-bound Objects from printData.
    ''' </summary>
    Private Function PageCount(ByVal perPage As Integer) As Integer
        If printData.Item("Z2.DosizeL") Mod perPage > 0 Then
            Return printData.Item("Z2.DosizeL") \ perPage + 1
        Else
            Return printData.Item("Z2.DosizeL") / perPage
        End If
    End Function


    ''' <summary>
    ''' Draws rows 1–8, 27 and 29 from printData and SetInfo. Every position goes through RowY, so
    ''' the same code draws the second copy when yOffset is set to copyOffset.
    ''' </summary>
    Private Sub PrintHeader(ByVal g As Graphics, ByVal page As Integer)

        Dim nRow As Integer
        Dim x, y As Single
        Dim aStr As String = ""

        '첫번째 줄
        nRow = 1
        ' DrDate must convert with CDate, or the header throws.
        aStr = Format(CDate(printData.Item("DrDate")), "yyyy년 MM월 dd일") + util.SPACE(1) + SetInfo.CompTel + _
            util.SPACE(1) + util.SPACE(1)
        ' Shows the page number against the total from PageCount(rowsPerPage - 1), the lines per page.
        aStr = aStr + printData.Item("Z100.Pt_No").ToString + "/" + page.ToString + "/페이지|" + PageCount(rowsPerPage - 1).ToString + util.SPACE(1)
        aStr = aStr + (printData.Item("Z1.Dept_Name") + util.SPACE(1) + "" + printData.Item("Z1.DrName").ToString + util.SPACE(15) + _
                     "" + printData.Item("Z100.Pt_Name"))
        x = ColX(0)
        y = RowY(nRow)
        DrawLeftAt(g, aStr, fontBody, textBrush, x, y, MmToUnit(195), rowHeight)

        nRow = 2
        '제목
        y = RowY(nRow)
        x = ColX(14)
        DrawCenterAt(g, VatUtil.sv공급자대체("표준퇴원확인서", "", "", False, 0).Trim, fontTitle, textBrush, x, y, MmToUnit(62), rowHeight * 2)

        x = ColX(91)
        DrawCenterAt(g, printData.Item("병원명").ToString, fontTitle, textBrush, x, y, MmToUnit(62), rowHeight * 2)


        x = ColX(166)
        ' Amounts at 166 mm are right-aligned in a 29 mm box on rows 2 to 5, with rowHeight as the
        ' box height.
        DrawRightAt(g, NumStr(printData.Item("Z11.보험총액")), fontBody, textBrush, x, y, MmToUnit(29), rowHeight)

        nRow = 3
        y = RowY(nRow)
        DrawRightAt(g, NumStr(printData.Item("Z12.환자총액")), fontBody, textBrush, x, y, MmToUnit(29), rowHeight)

        nRow = 4
        '의료기관명세서
        x = ColX(14)
        y = RowY(nRow)
        DrawCenterAt(g, VatUtil.sv공급자대체("의료기관명:", "", "", False, 0).Trim, fontBody, textBrush, x, y, MmToUnit(30), rowHeight * 2)

        x = ColX(51)
        DrawCenterAt(g, VatUtil.sv공급자대체("사업자등록번호:", "", "", False, 0).Trim, fontBody, textBrush, x, y, MmToUnit(21), rowHeight * 2)

        x = ColX(91)
        DrawCenterAt(g, printData.Item("Z13.bs계좌").ToString, fontBody, textBrush, x, y, MmToUnit(30), rowHeight * 2)

        x = ColX(127)
        DrawCenterAt(g, printData.Item("Z14.bs계좌번호").ToString, fontBody, textBrush, x, y, MmToUnit(21), rowHeight * 2)

        x = ColX(166)
        DrawRightAt(g, NumStr(printData.Item("W2.수납액")), fontBody, textBrush, x, y, MmToUnit(29), rowHeight)

        nRow = 5
        y = RowY(nRow)
        DrawRightAt(g, NumStr(printData.Item("W2.추가부담")), fontBody, textBrush, x, y, MmToUnit(29), rowHeight)

        nRow = 6
        '병원위치
        x = ColX(14)
        y = RowY(nRow)
        DrawCenterAt(g, SetInfo.CompJuso.Trim, fontBody, textBrush, x, y, MmToUnit(62), rowHeight * 2)

        x = ColX(91)
        DrawCenterAt(g, printData.Item("Z16.진료과목").ToString, fontBody, textBrush, x, y, MmToUnit(62), rowHeight * 2)

        nRow = 7
        x = ColX(165)
        y = RowY(nRow)
        ' Patients marked "I" get fixed text; all others show Z20.Gbn.
        If printData.Item("Z101.pt_IO") = "I" Then
            DrawCenterAt(g, ChrW(51077) + ChrW(50896) + ChrW(49884), fontBody, textBrush, x, y, MmToUnit(10), rowHeight)
        Else
            DrawCenterAt(g, CStr(printData.Item("Z20.Gbn")), fontBody, textBrush, x, y, MmToUnit(10), rowHeight)
        End If

        nRow = 8
        '보험구분
        x = ColX(14)
        y = RowY(nRow)
        DrawCenterAt(g, VatUtil.sv공급자대체("건강보험", "", "", False, 0).Trim, fontBody, textBrush, x, y, MmToUnit(26), rowHeight * 2)

        x = ColX(47)
        DrawCenterAt(g, VatUtil.sv공급자대체("보   험", "", "", False, 0).Trim, fontBody, textBrush, x, y, MmToUnit(25), rowHeight * 2)

        x = ColX(91)
        DrawCenterAt(g, printData.Item("Z17.L입원일").ToString, fontBody, textBrush, x, y, MmToUnit(26), rowHeight * 2)

        x = ColX(124)
        DrawCenterAt(g, printData.Item("Z18.L퇴원일").ToString, fontBody, textBrush, x, y, MmToUnit(29), rowHeight * 2)

        x = ColX(166)
        DrawRightAt(g, NumStr(printData.Item("Z100.도장")), fontBold, textBrush, x, y, MmToUnit(29), rowHeight * 2)

        nRow = 27
        x = ColX(14)
        y = RowY(nRow)
        ' Row 27 is the totals row; this amount sits at 14 mm, left of PrintTotals' columns.
        DrawRightAt(g, NumStr(printData.Item("Z23.필요금액")).Trim, fontBold, textBrush, x, y, MmToUnit(28), rowHeight * 2)

        nRow = 29
        x = ColX(0)
        y = RowY(nRow)
        ' The notice is centred across the full 195 mm width.
        DrawCenterAt(g, SetInfo.CompNotice, fontBody, textBrush, x, y, MmToUnit(195), rowHeight)

    End Sub

    ''' <summary>
    ''' Converts millimetres to hundredths of an inch: 25.4 mm becomes 100, and 8 mm becomes about
    ''' 31.5.
    ''' </summary>
    Private Function MmToUnit(ByVal mm As Single) As Single
        Return mm / 25.4 * 100
    End Function
    Private Function InchToUnit(ByVal inch As Single) As Single
        Return inch * 100
    End Function
    Private Function UnitToMm(ByVal unit As Single) As Single
        Return unit / 100 * 25.4
    End Function
    Private Function UnitToInch(ByVal unit As Single) As Single
        Return unit / 100
    End Function

    ''' <summary>
    ''' Centres the text both ways in the rectangle; DrawString wraps text that is wider than the
    ''' rectangle.
    ''' </summary>
    Private Sub DrawCenter(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, _
    ByVal rect As RectangleF)

        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(text, fnt, br, rect, sf)
    End Sub
    ''' <summary>
    ''' The "At" variants turn x, y, w and h into a rectangle and pass it to the matching alignment
    ''' routine.
    ''' </summary>
    Private Sub DrawCenterAt(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, _
    ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim nr As New RectangleF(x, y, w, h)
        Call DrawCenter(g, text, fnt, br, nr)

    End Sub
    Private Sub DrawRight(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, _
    ByVal rect As RectangleF)

        Dim sf As New StringFormat
        ' Far alignment puts the text against the right edge for left-to-right text, so amount
        ' digits line up.
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(text, fnt, br, rect, sf)

    End Sub

    Private Sub DrawRightAt(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, _
    ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim nr As New RectangleF(x, y, w, h)
        Call DrawRight(g, text, fnt, br, nr)

    End Sub
    Private Sub DrawLeft(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, _
    ByVal rect As RectangleF)

        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Near

        sf.LineAlignment = StringAlignment.Center
        g.DrawString(text, fnt, br, rect, sf)

    End Sub
    Private Sub DrawLeftAt(ByVal g As Graphics, ByVal text As String, ByVal fnt As Font, ByVal br As Brush, _
    ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim nr As New RectangleF(x, y, w, h)
        Call DrawLeft(g, text, fnt, br, nr)

    End Sub

    Private Sub DrawBox(ByVal g As Graphics, ByVal pen As System.Drawing.Pen, ByVal x As Single, ByVal y As Single, _
    ByVal w As Single, ByVal h As Single)
        ' Coordinates are rounded to whole page units.
        g.DrawRectangle(linePen, CInt(x), CInt(y), CInt(w), CInt(h))
    End Sub

#Region "퇴원확인서"

    ''' <summary>
    ''' Deletes the line file and saves both seal choices to SetInfo, which Load reads back the next
    ''' time.
    ''' </summary>
    Private Sub fmChkPrtGurae_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If File.Exists(PrtFile) Then File.Delete(PrtFile)
        SetInfo.PrtGuraeFrom = cbGuraeFrom.Checked
        SetInfo.PrtGuraeTo = cbGuraeTo.Checked

    End Sub

#End Region
End Class
