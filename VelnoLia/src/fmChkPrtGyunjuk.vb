Imports VelnoLia.modCommon

''' <summary>
''' Dialog around one PrintDocument. Each action button first has clsGuraePrt.PrintGurae fill col,
''' and proceeds only if it returns True. BeginPrint then opens the reader and fonts. PrintPage
''' draws the form, header, up to 16 item lines and totals per page, and EndPrint releases them. All
''' positions are hundredths of an inch, converted from millimetres by LeftCell.
''' </summary>
Public Class fmChkPrtGyunjuk
    '폰트에 대한 정의
    Private fontBody As Font   '본문 폰트 
    ''' <summary>
    ''' The four fonts exist only between BeginPrint and EndPrint. Their World-unit sizes become
    ''' hundredths of an inch under PrintPage's page scale, so fontBody is 0.12 inch tall.
    ''' </summary>
    Private fontBody2 As Font  'Bold
    Private fontBody3 As Font  'Bold
    Private fontBody4 As Font

    ''' <summary>
    ''' Set on each page to fontBody's height on the page graphics; row positions step by LineH1
    ''' instead.
    ''' </summary>
    Private LineH As Single  '줄높이 
    Private BrushFont As Brush = Brushes.Black '폰트브러쉬 
    Private PenLine As Pen     '선색깔 
    Private drw As DataRow     '출력할 견적서 row

    ''' <summary>
    ''' Reused in turn for the blank sheet, the form image and the stamp. Each is set to 300 dpi so
    ''' DrawImage sizes it by physical resolution rather than pixel count.
    ''' </summary>
    Private bmp As Bitmap
    Private posY As Single

    ''' <summary>
    ''' Keyed values filled by PrintGurae before every run; PrintHead reads keys such as PrtDate,
    ''' KupNo, Count, Total, Vat and AmtSum from it.
    ''' </summary>
    Private col As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Row pitch set per page: LeftCell(4.24) is about 16.69 hundredths of an inch, and every row
    ''' number given to TopPos steps by it.
    ''' </summary>
    Private LineH1 As Single '행높
    Private PosX1 As Single  '각행의 처음
    Private PosY1 As Single  '각행의 처음
    Private TitleH As Single
    ''' <summary>
    ''' Extra vertical offset added by TopPos; reset to zero after every row.
    ''' </summary>
    Private boanYo As Single
    ''' <summary>
    ''' The page loop runs while k + 1 &lt; PageRows, so 17 gives 16 item lines per page (k = 0 to
    ''' 15).
    ''' </summary>
    Private PageRows As Integer
    ''' <summary>
    ''' Page number handed to PrintHead for the page counter.
    ''' </summary>
    Private kiho As Integer
    ''' <summary>
    ''' Reader opened in BeginPrint and shared across PrintPage calls, so each page continues at the
    ''' line after the previous page's last one; closed in EndPrint.
    ''' </summary>
    Private sf As IO.StreamReader
    ''' <summary>
    ''' Per-page sums built by PrintLine from B lines, drawn by PrintSum, then zeroed.
    ''' </summary>
    Private m_totPrice, m_totDcPirce, m_totTotPirce As Decimal
    ''' <summary>
    ''' Created on Load and shared by the preview, print and page-preview buttons, so the same event
    ''' handlers serve all three.
    ''' </summary>
    Private WithEvents _PDoc As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Source table handed to clsGuraePrt by every action button.
    ''' </summary>
    Private sqlDt As DataTable

    Private Sub fmChkPrtGyunjuk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts as Print and Escape as Cancel; Handled keeps the key from being processed
        ' further.
        If e.KeyChar = ChrW(Keys.Enter) Then
            btPrint.PerformClick()
            e.Handled = True
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            btCancel.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub fmChkPrtGyunjuk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked here raises CheckedChanged, which writes the same value back to
        ' SetInfo.PrtKjMemo.
        cbPrtKjMemo.Checked = SetInfo.PrtKjMemo
        tbKjMemo.Text = SetInfo.KJMemo
        ' Assigning the WithEvents field here connects BeginPrint, PrintPage, EndPrint and
        ' QueryPageSettings to this document.
        _PDoc = New System.Drawing.Printing.PrintDocument
    End Sub

    ''' <summary>
    ''' Edits SetInfo.MiniMemo through fmMemo and keeps the new text only when the dialog returns
    ''' OK.
    ''' </summary>
    Private Sub lnkMemo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim f As New fmMemo

        f.tbMemo.Text = SetInfo.MiniMemo
        f.ShowDialog()

        If f.DialogResult = DialogResult.OK Then
            SetInfo.MiniMemo = f.tbMemo.Text
        End If
    End Sub

    ''' <summary>
    ''' Builds col, lets the user set up the page for _PDoc, then previews it. Any exception is
    ''' shown with its stack trace instead of propagating.
    ''' </summary>
    Private Sub btPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPreview.Click
        Dim x As New clsGuraePrt(sqlDt)
        col = New Collection
        If x.PrintGurae(col) Then

            Try
                Dim pvDlg As New PrintPreviewDialog
                Dim prt As New PrintDialog
                Dim docx As New PageSetupDialog
                Dim pr As DialogResult

                ' Starts from the settings of a fresh PrintDialog, which are those of the default
                ' printer.
                _PDoc.PrinterSettings = prt.PrinterSettings

                docx.Document = _PDoc

                pr = docx.ShowDialog
                ' Cancelling page setup returns before any preview is rendered.
                If pr = Windows.Forms.DialogResult.Cancel Then
                    Return
                End If

                pvDlg.Document = _PDoc

                ' 1.2 shows the preview at 120 percent.
                pvDlg.PrintPreviewControl.Zoom = 1.2

                pvDlg.WindowState = FormWindowState.Maximized
                pvDlg.ShowInTaskbar = True

                pvDlg.ShowDialog()

            Catch ex As Exception
                MsgBox(ex.Message + vbCrLf + ex.StackTrace)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Builds col, asks for a printer and prints only on OK.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        Dim x As New clsGuraePrt(sqlDt)
        col = New Collection

        '프린트 파일을 만들어 놓는다.
        If x.PrintGurae(col) Then
            Dim dlg As New PrintDialog
            dlg.Document = _PDoc
            Dim pr As DialogResult
            pr = dlg.ShowDialog
            If pr = Windows.Forms.DialogResult.OK Then
                ' Print raises BeginPrint, then PrintPage until HasMorePages is False, then
                ' EndPrint.
                _PDoc.Print()
            End If
        End If
        ' Closes whether or not anything printed; FormClosing then deletes PrtFile.
        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Setting DialogResult on a modal form closes it, which also runs FormClosing.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel  '모두취소 버튼 
    End Sub

    ''' <summary>
    ''' Top of 1-based row a. Example: TopPos(17) = 82.68 + 16 × 16.69 + 0 ≈ 349.8, about 3.5 inches
    ''' from the top edge.
    ''' </summary>
    Private Function TopPos(ByVal a As Integer) As Object
        Return PosY1 + (a - 1) * LineH1 + boanYo
    End Function

    Private Function LeftPos(ByVal a As Integer) As Object
        ' Column a is in millimetres from PosX1. Example: LeftPos(108) = 31.50 + 425.20 = 456.7
        ' hundredths of an inch.
        Return PosX1 + LeftCell(a)
    End Function

    ''' <summary>
    ''' Fits str to byteLen EUC-KR bytes, where a Hangul syllable takes 2 bytes and ASCII 1.
    ''' Example: "가A" is 3 bytes, so with byteLen 5 it gets 2 trailing spaces. Longer text is cut by
    ''' StrMidB so the printed columns line up.
    ''' </summary>
    Private Function strFixLen(ByVal str As String, ByVal byteLen As Integer) As String
        Dim sw As String
        Dim hahLen As Integer = StrLengthB(str)
        If hahLen > byteLen Then
            sw = StrMidB(str, 0, byteLen)
        Else
            sw = str + SPACE(byteLen - hahLen)
        End If

        Return sw

    End Function

    ''' <summary>
    ''' Takes length bytes from 0-based byte offset Start and decodes them back to text.
    ''' </summary>
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String

        Dim byts() As Byte
        Try
            length = IIf(length = 0, StrLengthB(str) - Start, length)
            byts = System.Text.Encoding.GetEncoding("EUC-KR").GetBytes(str)

            ' When the request exceeds the byte count, length is clamped to the whole string's
            ' byte length.
            If byts.Length < length Then
                '남은 수보다 길이가 길면 더 넘어가버림 한글입력할때 =>전자는 바이트 길이기때문 
                length = StrLengthB(str)
            End If

            Dim NewStr As String = ""
            NewStr = System.Text.Encoding.GetEncoding("EUC-KR").GetString(byts, Start, length)
            ' A cut through a 2-byte character decodes to a replacement character that is not in
            ' str. That character becomes a space to keep the width. Example: "가나다" with length 3
            ' gives 가 plus half of 나, returned as "가 ".
            If Not str.Contains(NewStr) Then
                NewStr = NewStr.Substring(0, NewStr.Length - 1) + SPACE(1)
            End If

            Return NewStr

        Catch ex As Exception
            ' On any exception the message is shown and an empty string is returned.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    Public Function StrLengthB(ByVal str As String) As Integer

        Try
            ' Byte width in EUC-KR; 0 if the encoding call throws.
            Return System.Text.Encoding.GetEncoding("EUC-KR").GetByteCount(str)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Each page recomputes the layout constants and reads the printer margins from the device
    ''' context. It then switches to 0.01-inch units and shifts the origin, draws the background and
    ''' stamp, the header, up to 16 lines from sf and the totals. HasMorePages comes from whether sf
    ''' has more to read.
    ''' </summary>
    Private Sub _pDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage

        ' LineH1, PosX1, PosY1 and TitleH are millimetre figures turned into hundredths of an inch
        ' before any drawing uses them.
        LineH1 = LeftCell(4.24)

        PageRows = 17

        Dim ttop As Single

        ''윗쪽으로 부터 몇밀리에 위치한 것인가.
        PosX1 = LeftCell(8.0!)
        PosY1 = LeftCell(21.0!)
        TitleH = LeftCell(143)
        kiho = kiho + 1

        ''페이지 사이즈별 견적서 배경지 인쇄 
        Dim prt As MarginInfo

        ' 디폴트로 설정된 마진을 구한후 마진을 보정해주어야함.

        '0. 배경지 프린트 
        Dim hdc As IntPtr = e.Graphics.GetHdc
        Try
            ' The device context must be released before drawing through e.Graphics again; Finally
            ' releases it even if MarginInfo throws.
            prt = New MarginInfo(hdc.ToInt32) 'Margin info class
        Finally
            e.Graphics.ReleaseHdc(hdc)
        End Try

        e.Graphics.PageUnit = GraphicsUnit.Inch
        ' Inch with scale 0.01 makes one unit a hundredth of an inch, the unit LeftCell returns.
        e.Graphics.PageScale = 0.01F

        ' Shifts the origin back by the margin values so the form images and LeftCell positions
        ' line up with the paper.
        e.Graphics.TranslateTransform(-prt.Left, -prt.Top)

        bmp = My.Resources.blank300
        bmp.SetResolution(300, 300)
        ' The blank sheet goes down first, and the form image is drawn over it 0.05 inch lower.
        e.Graphics.DrawImage(bmp, 1, 1)
        bmp.Dispose()

        ttop = 5.0!
        bmp = My.Resources.gr_a4
        bmp.SetResolution(300, 300)

        e.Graphics.DrawImage(bmp, 1.0!, ttop)
        bmp.Dispose()

        '스탬프 
        If IO.File.Exists(MainUt.F도장파일().ToUpper) Then
            ' The stamp is drawn only when its image file exists, at 188 mm across and 38 mm below
            ' the form's top.
            bmp = New Bitmap(MainUt.F도장파일())
            bmp.SetResolution(300, 300)
            e.Graphics.DrawImage(bmp, LeftCell(188), LeftCell(38) + ttop)
            bmp.Dispose()
        End If

        '타이틀 위치보정 
        ttop = ttop + TitleH

        ' GetHeight on the page graphics gives the font's line height in the current page units.
        LineH = fontBody.GetHeight(e.Graphics)
        Dim k As Integer
        k = 0
        Dim line As String = ""

        ' Needs col filled; it reads several keys and the page counter.
        PrintHead(e.Graphics, kiho)

        boanYo = LeftCell(0.0!)

        If Not IO.File.Exists(PrtFile) Then
            ' 출력대상없음 
            Return
        End If

        Using objReader As IO.StreamReader = IO.File.OpenText(PrtFile)
            ' Stops after 16 lines or when sf reaches its end.
            Do While k + 1 < PageRows And sf.Peek > -1
                line = sf.ReadLine
                ' k selects the row: line k is drawn at row k × 2 + 17, so the 16 lines occupy
                ' rows 17 to 47.
                PrintLine(e.Graphics, line, k)
                boanYo = LeftCell(0.0!)
                k = k + 1
            Loop

            '합계 처리 
            PrintSum(e.Graphics)
            boanYo = LeftCell(0.0!)

            ' Zeroed after drawing so the next page's totals cover only its own lines.
            m_totPrice = 0
            m_totDcPirce = 0
            m_totTotPirce = 0

            '페이지 처리 
            If sf.Peek <> -1 Then
                'Next Page가 있음 
                e.HasMorePages = True
            Else
                ' Peek returning -1 means sf is exhausted; this ends the print or preview run.
                e.HasMorePages = False
            End If
        End Using

    End Sub

    Private Sub PrintSum(ByVal g As System.Drawing.Graphics)
        ' A checked cbDangaKj leaves the totals row blank, giving a quotation without prices.
        If cbDangaKj.Checked = False Then
            Dim posX, posY As Single

            posX = 0
            posY = 0

            ' Row 50 sits just below the last item line, which spans rows 47 and 48.
            Dim kk As Integer = 50

            posX = LeftPos(108)
            posY = TopPos(kk)
            ' The totals line up with PrintLine's columns: m_totPrice sums field 6 (column 108),
            ' m_totDcPirce field 8 (column 143), m_totTotPirce field 9 (column 170).
            DrawStringR(g, NumStr(m_totPrice), fontBody3, BrushFont, posX, posY, LeftCell(14.0!), LineH1 * 1.5)

            posX = LeftPos(143)
            DrawStringR(g, NumStr(m_totDcPirce), fontBody3, BrushFont, posX, posY, LeftCell(26.0!), LineH1 * 1.5)

            posX = LeftPos(170)
            DrawStringR(g, NumStr(m_totTotPirce), fontBody3, BrushFont, posX, posY, LeftCell(20.0!), LineH1 * 1.5)
        End If
    End Sub

    ''' <summary>
    ''' str is a '|'-separated record, and field 0 chooses the layout. Each record is two rows tall.
    ''' </summary>
    Private Sub PrintLine(ByVal g As System.Drawing.Graphics, ByVal str As String, ByVal k As Integer, Optional ByVal bSumming As Boolean = True)
        Dim line As String
        Dim posX, posY As Single

        Dim price As Decimal = Decimal.Zero
        Dim dcprice As Decimal = Decimal.Zero
        Dim totprice As Decimal = Decimal.Zero

        Dim vr As Decimal = Decimal.Zero

        Dim L As Integer

        L = k * 2 + 17

        Dim Arr() As String

        Arr = str.Split("|")

        If Arr(0) = "A" Then
            ' An A record reads fields 1, 8 and 9, so it needs at least ten fields or indexing
            ' throws.
            line = strFixLen(Arr(1), 40)
            posY = TopPos(L)
            posX = LeftPos(4)
            L = L + 2
            DrawStringL(g, line, fontBody, BrushFont, posX, posY, LeftCell(92.0!), LineH1 * 2)

            If IsNumeric(Arr(8)) Then
                price = CDec(Arr(8))
            Else
                price = 0
            End If
            If IsNumeric(Arr(9)) Then
                dcprice = CDec(Arr(9))
            Else
                dcprice = 0
            End If
            posX = LeftPos(63)
            ' Non-numeric fields count as 0. Example: fields 8 = "1000" and 9 = "100" print as the
            ' prefix followed by 1100.
            DrawStringR(g, "일식" & NumStr(price + dcprice), fontBody, BrushFont, posX, posY, LeftCell(30.0!), LineH1 * 2)

        Else
            ' Other records pad fields 1 and 2 to 30 bytes each. Field 4, when not blank, is
            ' appended after a middle dot and padded to 60 bytes, so descriptions start at fixed
            ' columns.
            line = strFixLen(Arr(1), 30)
            line = line + SPACE(2) + strFixLen(Arr(2), 30)

            line = line + IIf(Arr(4).Trim.Length > 0, SPACE(1) + "ㆍ" + strFixLen(Arr(4), 60), "")
            posY = TopPos(L)
            posX = LeftPos(4)
            L = L + 2
            DrawStringL(g, line, fontBody, BrushFont, posX, posY, LeftCell(104.0!), LineH1 * 2)

            ' Fields 6 to 9 are each drawn only when non-empty and numeric, and a record must have
            ' ten fields because field 9 is read.
            If Arr(6) <> "" AndAlso IsNumeric(Arr(6)) Then
                ' The numeric string converts implicitly to Decimal.
                totprice = Arr(6)

                posX = LeftPos(108)
                DrawStringR(g, NumStr(totprice), fontBody, BrushFont, posX, posY, LeftCell(13.0!), LineH1 * 2)
            End If

            If Arr(7) <> "" AndAlso IsNumeric(Arr(7)) Then
                vr = Arr(7)
                posX = LeftPos(123)
                DrawStringR(g, NumStr(vr), fontBody, BrushFont, posX, posY, LeftCell(19.0!), LineH1 * 2)
            End If

            If Arr(8) <> "" AndAlso IsNumeric(Arr(8)) Then
                price = Arr(8)
                posX = LeftPos(143)
                DrawStringR(g, NumStr(price), fontBody, BrushFont, posX, posY, LeftCell(25.0!), LineH1 * 2)
            End If

            If Arr(9) <> "" AndAlso IsNumeric(Arr(9)) Then
                dcprice = Arr(9)
                posX = LeftPos(170)
                DrawStringR(g, NumStr(dcprice), fontBody, BrushFont, posX, posY, LeftCell(19.0!), LineH1 * 2)
            End If
        End If

        ' Only B records add to the totals. A records and any other code are drawn but never
        ' summed.
        If bSumming And Arr(0) = "B" Then
            m_totPrice = m_totPrice + totprice
            m_totDcPirce = m_totDcPirce + price
            m_totTotPirce = m_totTotPirce + dcprice
        End If
    End Sub

    Private Sub _PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint
        ' Runs at the start of every print or preview render. It reopens sf at the top of PrtFile,
        ' so each render starts from the first line.
        kiho = 0
        sf = New IO.StreamReader(PrtFile)
        ' Sizes are in World units, resolved against PrintPage's 0.01-inch scale.
        fontBody = New Font("Dotum", 12, GraphicsUnit.World)
        fontBody2 = New Font("Dotum", 18, FontStyle.Bold, GraphicsUnit.World)
        fontBody3 = New Font("Dotum", 14, FontStyle.Bold, GraphicsUnit.World)
        fontBody4 = New Font("Dotum", 18, GraphicsUnit.World)
    End Sub


    Private Sub _PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        ' Relies on BeginPrint having created the reader and fonts for this run.
        sf.Close()
        fontBody.Dispose()
        fontBody2.Dispose()
        fontBody3.Dispose()
        fontBody4.Dispose()
    End Sub


    ''' <summary>
    ''' Empty, so every page keeps the document's current page settings.
    ''' </summary>
    Private Sub pd_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles _PDoc.QueryPageSettings
    End Sub
    Private Function LastPage(ByVal ps As Integer) As Integer
        ' Ceiling of Count over ps. Example: Count 40 with ps 17 gives 40 \ 17 + 1 = 3; Count 34
        ' gives 34 / 17 = 2.
        If (col.Item("Count") Mod ps) > 0 Then
            Return (col.Item("Count") \ ps) + 1
        Else
            Return (col.Item("Count") / ps)
        End If
    End Function

    ''' <summary>
    ''' Fills the form's header: printing date and counter in row 4, purpose in row 6, memos in row
    ''' 7, sender details in rows 5 to 14, and amounts in rows 9 to 11. Delivery date, notice and
    ''' the optional memo go in rows 50 to 53.
    ''' </summary>
    Private Sub PrintHead(ByVal g As System.Drawing.Graphics, ByVal page As Integer)
        Dim R_UNIT As Single = LeftCell(4.16) '1줄의 높이
        Dim posX, posY As Single

        Dim L As Integer = 1
        Dim line As String = ""

        '페이지 
        '용지일자: 2009-10-09  2 / 4 페이지 
        line = SPACE(1) + "용지일자: " + Format(CDate(col("PrtDate")), "yyyy-MM-dd") + SPACE(1)
        ' The counter reads page/last page, with the last page from LastPage over the Count key.
        line = line + col("KupNo").ToString + SPACE(1) + "/" + SPACE(1) + page.ToString + "/" + LastPage(PageRows - 1).ToString + SPACE(1)
        L = 4
        posY = TopPos(L)
        posX = LeftPos(140)
        ' Count is right-aligned in a 50 mm box starting at column 140.
        DrawStringR(g, "            " + col.Item("Count"), fontBody, BrushFont, posX, posY, LeftCell(50.0!), LineH1)

        L = 4
        posY = TopPos(L)
        posX = LeftPos(4)
        DrawStringL(g, line, fontBody, BrushFont, posX, posY, LeftCell(195), LineH1)


        '2 :용도
        L = 6
        ' The -3 raises the purpose text 0.03 inch; the +5 on later rows lowers text 0.05 inch.
        posY = TopPos(L) - 3
        posX = LeftPos(12)
        DrawString(g, col("Yungdoo").ToString, fontBody4, BrushFont, posX, posY, LeftCell(75), LineH1 * 1.5)


        '3 : 메모 
        line = ""
        ' Each memo is added with its label only when it has text after trimming, so an empty memo
        ' leaves no label.
        If col.Item("KjMemo").TrimEnd.Length > 0 Then
            line = line + (SPACE(1) + "메모(*)" & col.Item("KjMemo").TrimEnd & IIf(col.Item("").TrimEnd.Length > 0, "" & col.Item(""), ""))
        End If

        If col.Item("HpMemo").TrimEnd.Length > 0 Then
            line = line + SPACE(1) + "메모(화)" + col.Item("HpMemo").TrimEnd
        End If

        L = 7
        posY = TopPos(L) + 5
        posX = LeftPos(12)
        DrawStringR(g, line, fontBody, BrushFont, posX, posY, LeftCell(82.0!), LineH1 * 1)

        '4 : 소속
        L = 5
        ' The sender block comes from SetInfo, not from col, so it is the same on every quotation.
        DrawString(g, SetInfo.CompNo.Trim, fontBody2, BrushFont, LeftPos(120), TopPos(L), LeftCell(71.0), LineH1 * 2)

        '5~6 업체
        L = 7
        posX = LeftPos(120)
        posY = TopPos(L)
        DrawString(g, SetInfo.Company.Trim, fontBody, BrushFont, posX, posY, LeftCell(30.0!), LineH1 * 2)

        posX = LeftPos(163)
        DrawString(g, SetInfo.CompMan.Trim, fontBody, BrushFont, posX, posY, LeftCell(23.0!), LineH1 * 2)

        '7~8
        L = 9
        posY = TopPos(L)
        posX = LeftPos(120)
        DrawString(g, SetInfo.CompJuso.Trim, fontBody, BrushFont, posX, posY, LeftCell(71), LineH1 * 2)


        '9~10
        L = 11
        posY = TopPos(L)
        posX = LeftPos(120)
        DrawString(g, SetInfo.CompUp.Trim, fontBody, BrushFont, posX, posY, LeftCell(32.0!), LineH1 * 2)

        posX = LeftPos(160)
        DrawString(g, SetInfo.CompJong.Trim, fontBody, BrushFont, posX, posY, LeftCell(32.0!), LineH1 * 2)


        '11~12
        L = 13
        posY = TopPos(L)
        posX = LeftPos(120)
        DrawString(g, col("Yuhak").ToString, fontBody, BrushFont, posX, posY, LeftCell(23.0!), LineH1 * 2)

        L = 13
        posY = TopPos(L)
        posX = LeftPos(152)
        DrawStringL(g, SetInfo.CompTel.Trim, fontBody, BrushFont, posX, posY, LeftCell(40), LineH1 * 1)

        '13
        L = 14
        posY = TopPos(L)
        posX = LeftPos(152)
        DrawStringL(g, SetInfo.CompFax.Trim, fontBody, BrushFont, posX, posY, LeftCell(40), LineH1 * 1)

        ''단가보정
        L = 13
        posY = TopPos(L)
        posX = LeftPos(68)
        DrawString(g, "단가", fontBody, BrushFont, posX, posY, LeftCell(10), LineH1)

        ' A checked cbDangaKj replaces the total, VAT and grand total with a VAT-excluded note;
        ' PrintSum checks the same box.
        If cbDangaKj.Checked = False Then
            L = 9
            posY = TopPos(L)
            posX = LeftPos(48)
            DrawStringR(g, NumStr(col("Total")), fontBody, BrushFont, posX, posY, LeftCell(40), LineH1)

            L = 10
            posY = TopPos(L)
            posX = LeftPos(48)
            DrawStringR(g, NumStr(col("Vat")), fontBody, BrushFont, posX, posY, LeftCell(40), LineH1)


            L = 11
            posY = TopPos(L) + 5
            posX = LeftPos(48)
            DrawStringR(g, NumStr(col("AmtSum")), fontBody2, BrushFont, posX, posY, LeftCell(40), LineH1 * 1.5)

        Else
            L = 11
            posY = TopPos(L) + 5
            posX = LeftPos(48)
            DrawString(g, "(VAT 별도)", fontBody, BrushFont, posX, posY, LeftCell(40), LineH1 * 1.5)

        End If


        ' 공급일자 
        L = 50
        posY = TopPos(L)
        posX = LeftPos(15)
        DrawString(g, NumStr(col("DelivDate")).Trim, fontBody3, BrushFont, posX, posY, LeftCell(37), LineH1 * 1.5)

        L = 52
        posY = TopPos(L)
        posX = LeftPos(0)
        DrawString(g, SetInfo.CompNotice, fontBody, BrushFont, posX, posY, LeftCell(195), LineH1)

        ' Follows SetInfo.PrtKjMemo, which cbPrtKjMemo_CheckedChanged keeps equal to the checkbox.
        ' The memo box is ten rows tall and 135 mm wide.
        If SetInfo.PrtKjMemo Then
            L = 53
            posY = TopPos(L)
            posX = LeftPos(12)
            DrawStringL(g, SetInfo.KJMemo.Trim(), fontBody, BrushFont, posX, posY, LeftCell(135), LineH1 * 10)
        End If
    End Sub

    Private Function LeftCell(ByVal a As Single) As Single

        ' Millimetres to hundredths of an inch, used for both axes. Example: 25.4 gives 100, and 8
        ' gives 31.5.
        Return (a / 25.4) * 100

    End Function

    Private Function CellLeft(ByVal a As Single) As Single

        Return (a * 100)

    End Function

    Private Function Leftmm(ByVal a As Single) As Single

        ' Inverse of LeftCell. Example: 100 hundredths of an inch gives 25.4 mm.
        Return (a / 100) * 25.4

    End Function

    Private Function CellLeft2(ByVal a As Single) As Single

        Return (a / 100)

    End Function

    Private Sub DrawString(ByVal g As Graphics, ByVal s As String, ByVal f As Drawing.Font, ByVal br As System.Drawing.Brush, ByVal rec As RectangleF)

        ' Text is centred both ways and wraps inside the rectangle; whatever does not fit is
        ' clipped.
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(s, f, br, rec, sf)

    End Sub

    Private Sub DrawString(ByVal g As Graphics, ByVal s As String, ByVal f As Drawing.Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim rec As New RectangleF(x, y, w, h)
        DrawString(g, s, f, br, rec)

    End Sub

    Private Sub DrawStringR(ByVal g As Graphics, ByVal s As String, ByVal f As Drawing.Font, ByVal br As System.Drawing.Brush, ByVal rec As RectangleF)

        ' Far alignment right-justifies amounts against the box's right edge.
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(s, f, br, rec, sf)

    End Sub

    Private Sub DrawStringR(ByVal g As Graphics, ByVal s As String, ByVal f As Drawing.Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim rec As New RectangleF(x, y, w, h)
        DrawStringR(g, s, f, br, rec)

    End Sub

    Private Sub DrawStringL(ByVal g As Graphics, ByVal s As String, ByVal f As Drawing.Font, ByVal br As System.Drawing.Brush, ByVal rec As RectangleF)

        ' Near alignment starts text at the box's left edge, still centred vertically.
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(s, f, br, rec, sf)

    End Sub

    Private Sub DrawStringL(ByVal g As Graphics, ByVal s As String, ByVal f As Drawing.Font, ByVal br As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim rec As New RectangleF(x, y, w, h)
        DrawStringL(g, s, f, br, rec)

    End Sub

    ''' <summary>
    ''' 사각형을 그림.
    ''' </summary>
    Private Sub DrawRectangle(ByVal g As Graphics, ByVal p As Pen, _
    ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        g.DrawRectangle(PenLine, CInt(x), CInt(y), CInt(w), CInt(h))

    End Sub

    Private Sub fmChkPrtGyunjuk_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Removes PrtFile on every close, including after printing.
        If System.IO.File.Exists(PrtFile) Then
            System.IO.File.Delete(PrtFile)
        End If
    End Sub

    Private Sub lnkKjMemo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMemo.LinkClicked
        ' After fmKjMemo closes, the box reloads SetInfo.KJMemo whatever the dialog result.
        Dim f As New fmKjMemo
        f.ShowDialog()
        tbKjMemo.Text = SetInfo.KJMemo
    End Sub

    Private Sub cbPrtKjMemo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrtKjMemo.CheckedChanged
        ' Stores the choice in SetInfo, where PrintHead reads it.
        SetInfo.PrtKjMemo = cbPrtKjMemo.Checked
    End Sub

    ''' <summary>
    ''' Same preparation as Print, but hands _PDoc to fmPreviewPages without a page-setup step;
    ''' exceptions are shown with their stack trace.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As New clsGuraePrt(sqlDt)
        col = New Collection

        '프린트 파일을 만들어 놓는다.
        If x.PrintGurae(col) Then
            Try
                Dim pvDlg As New fmPreviewPages(_PDoc)
                pvDlg.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message + vbCrLf + ex.StackTrace)
            End Try
        End If
    End Sub
End Class
