Imports System.Drawing.Printing
Imports VelnoLia.util
Imports VelnoLia.modCommon

''' <summary>
''' Dialog that builds the receipt data, then previews or prints it through one PrintDocument. The
''' receipt is two identical copies side by side on a preprinted form background. The buttons fill
''' colPrint through clsGuraePrt; the print events then run BeginPrint (fonts), PrintPage (layout
''' and drawing) and EndPrint (disposal). Most positions are given in millimetres and turned into
''' hundredths of an inch by Avg_Row.
''' </summary>
Public Class fmChkPrtRecieptWin

#Region " 변수 및 모듈 선언 "


    '인쇄용 폰트
    Private fSmall As Font
    ''' <summary>
    ''' All four fonts exist only between BeginPrint and EndPrint. Any drawing routine called
    ''' outside a print job would find them disposed or Nothing.
    ''' </summary>
    Private fMid As Font
    Private fBig As Font
    Private fName As Font

    '라인
    Private nLine As Single
    ''' <summary>
    ''' bLine is the brush passed to every text call, and pLine is the pen Rectangle draws with.
    ''' </summary>
    Private bLine As Brush = Brushes.Black
    Private pLine As Pen

    Private mData As DataRow

    ''' <summary>
    ''' Holds the last bitmap drawn by PrintPage. The drawing routines take a Graphics parameter
    ''' also named e3, which hides this field inside them.
    ''' </summary>
    Private e3 As Bitmap

    Private nColLength As Single

    ''' <summary>
    ''' Keyed receipt values such as 구분, 성명, 진료월 and the amounts. Each button click creates a new
    ''' collection and fills it through PrintGurae before any printing starts.
    ''' </summary>
    Private colPrint As Collection

    ''' <summary>
    ''' Layout metrics in hundredths of an inch, reset by PrintPage at the start of each page.
    ''' nColOffset moves output to the right-hand copy; nRowOffset is zero unless assigned.
    ''' </summary>
    Private nColSpacing As Single
    Private nBaseX As Single
    Private nBaseY As Single
    Private nBottomMargin As Single
    Private nRecLen As Single
    Private nRowOffset As Single
    Private nColOffset As Single

    Private nCurTextRow As Integer
    Private nPageOffset As Integer

    ''' <summary>
    ''' Reads the itemized lines from PrtFile during TxtPrint_Youngsu and is closed there once
    ''' reading ends.
    ''' </summary>
    Private mrStreamReader As System.IO.StreamReader
    Private mnSumInsurAmt As Decimal
    Private mnOfreAmt As Decimal
    Private mnTotSum As Decimal

    ''' <summary>
    ''' WithEvents ties the PrintPage, BeginPrint and EndPrint handlers to whatever document is
    ''' assigned here, so they attach when Load creates it.
    ''' </summary>
    Private WithEvents _PDoc As System.Drawing.Printing.PrintDocument
    Private mdtGurae As DataTable

    ''' <summary>
    ''' pDT is the slip (ILSelectDT) that is handed to clsGuraePrt for printing.
    ''' </summary>
    Public Sub New(ByVal pDT As DataTable)
        InitializeComponent()
        mdtGurae = pDT
    End Sub


#End Region
#Region "subroutine"

    ''' <summary>
    ''' KeyPreview is set on the form, so these keys reach the form before the focused button. Enter
    ''' runs Print and Escape (character 27) runs Cancel; marking them handled stops further
    ''' processing.
    ''' </summary>
    Private Sub fmChkPrtReciept_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            btPrint.PerformClick()
            e.Handled = True
        ElseIf e.KeyChar = Chr(27) Then
            btCancel.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub fmChkPrtReciept_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both buttons print through this one document, so it has to exist before either is
        ' clicked.
        _PDoc = New PrintDocument
    End Sub

    ''' <summary>
    ''' Opens the memo editor seeded with SetInfo.MiniMemo and writes the text back only when the
    ''' editor returns OK; Cancel keeps the old memo.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim RetfmMemo As fmMemo = New fmMemo
        RetfmMemo.tbMemo.Text = SetInfo.MiniMemo
        RetfmMemo.ShowDialog()
        If RetfmMemo.DialogResult = Windows.Forms.DialogResult.OK Then
            SetInfo.MiniMemo = RetfmMemo.tbMemo.Text
        End If
    End Sub

    Private Sub btPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPreview.Click

        Dim nMediCode As clsGuraePrt

        nMediCode = New clsGuraePrt(mdtGurae)
        colPrint = New Collection

        ' If PrintGurae reports failure, the preview is skipped and colPrint stays empty.
        If nMediCode.PrintGurae(colPrint) = False Then Exit Sub

        Try
            Dim dlgPreview As PrintPreviewDialog = New PrintPreviewDialog
            dlgPreview.Document = Me._PDoc

            ' Zoom 1.2 shows the page at 120 percent. Showing the preview runs a full print cycle,
            ' so BeginPrint, PrintPage and EndPrint all fire for it.
            dlgPreview.PrintPreviewControl.Zoom = 1.2
            '--Form의 크기를 최대로 설정
            dlgPreview.WindowState = FormWindowState.Maximized

            '--Form을 작업표시줄 영역(Taskbar)에 표시

            dlgPreview.ShowInTaskbar = True
            dlgPreview.ShowDialog()

        Catch ex As Exception
            ' Errors raised while setting up or showing the preview are reported in a message box
            ' with their stack trace instead of ending the program.
            MsgBox(ex.Message & "---" & ex.StackTrace)
        End Try
    End Sub


    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click

        Dim nMediCode As clsGuraePrt
        nMediCode = New clsGuraePrt(mdtGurae)
        colPrint = New Collection
        If nMediCode.PrintGurae(colPrint) Then

            Dim dlgPrinter As PrintDialog = New PrintDialog
            dlgPrinter.Document = _PDoc

            ' Print starts a print job on _PDoc with its current printer settings. The form closes
            ' afterward, whether or not PrintGurae succeeded.
            _PDoc.Print()
        End If

        Me.Close()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        ' Setting DialogResult on a modal form closes it and returns Cancel to the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub


    Private Function cmd_x_y(ByVal iRow As Integer) As Object

        ' Turns a form row number into a vertical position. Rows are 4.5 mm (about 17.72 units)
        ' apart. Example: row 22 gives 35.43 + 21 × 17.72 ≈ 407.5 units, about 4.08 inches down.
        cmd_x_y = nBaseY + (iRow - 1) * nColSpacing + nRowOffset
    End Function
    '
    Private Function cmd_x_column(ByVal iCol As Integer) As Object

        ' iCol is a horizontal offset in millimetres from the left margin. Example: column 35 on
        ' the right copy gives 39.37 + 137.80 + 413.39 ≈ 590.6 units.
        cmd_x_column = nBaseX + Avg_Row(iCol) + nColOffset
    End Function
    '
    Private Function Strchk(ByVal strings As String, ByVal num As Integer) As String
        'Strchk 문자열끊기

        Dim strLen As Integer


        ' Width is measured in KS C 5601 bytes, where a Hangul syllable counts as two and ASCII as
        ' one. This keeps mixed Korean text in fixed-width columns. Example: "홍길동" is 6 bytes, so
        ' Strchk with 20 appends 14 spaces.
        strLen = StrLengthB(strings)
        If strLen > num Then
            Strchk = StrMidB(strings, 0, num)
        Else
            Strchk = strings & SPACE(num - strLen)
        End If


    End Function
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Dim btText() As Byte '문자열을 Byte로 변환하여 담을 변수
        Dim sText As String '잘라진 문자열을 담을 변수
        Try
            ' A length of 0 means "to the end". Start is a zero-based byte offset.
            length = CInt(IIf(length = 0, StrLengthB(str) - Start, length))
            btText = System.Text.Encoding.GetEncoding("KS_C_5601-1987").GetBytes(str)
            If btText.Length < length Then length = StrLengthB(str)
            sText = ""
            sText = System.Text.Encoding.GetEncoding("KS_C_5601-1987").GetString(btText, Start, length)
            ' A cut through the middle of a two-byte character decodes to a character that isn't
            ' in the source text. In that case the last decoded character is replaced by one
            ' space, so the result keeps its byte width without a broken glyph.
            If Not str.Contains(sText) Then '만약 변환된 문자열이 원래 문자열과 포함관계가 아닐경우
                '잘라진 뒷문자에 SPACE 첨가(깨짐방지)
                sText = sText.Substring(0, sText.Length - 1) & SPACE(1)
            End If
            Return sText
        Catch ex As Exception
            ' On any failure the error is shown and an empty string is returned, so the caller
            ' prints nothing for that field.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            ' If the count fails, for example GetByteCount given Nothing, 0 is returned. Strchk
            ' then treats the text as empty and pads it fully.
            Return System.Text.Encoding.GetEncoding("KS_C_5601-1987").GetByteCount(str)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub _PDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage

        Dim nMistake As Single
        Dim hDC As IntPtr
        Dim wSize As MarginInfo

        Dim nLeftMargin As Single
        Dim nRowSpacing As Single
        Dim nTopMargin As Single

        Dim nTopx As Single
        Dim nLeftx As Single

        nMistake = 0

        ' These metrics must be set before any TxtPrint call, because Cmd_x_y and Cmd_x_column
        ' read them. Example: base X 10 mm is 39.37 units, and nRecLen of 105 mm (413.39 units) is
        ' the distance between the two copies.
        nColSpacing = Avg_Row(4.5F)
        nRowSpacing = 0
        nTopMargin = 0
        nLeftMargin = 0
        nBaseX = Avg_Row(10)
        nBaseY = Avg_Row(9)
        nRecLen = Avg_Row(105)

        nPageOffset = 1

        ' The device handle is held only long enough to build MarginInfo. It is released in
        ' Finally because the Graphics object can't be drawn on while its HDC is out.
        hDC = e.Graphics.GetHdc()

        Try
            wSize = New MarginInfo(hDC.ToInt32())
        Finally
            e.Graphics.ReleaseHdc(hDC)
        End Try


        ' Inch units scaled by 0.01 make one page unit a hundredth of an inch. Avg_Row returns
        ' values in that unit, and the World-unit fonts are sized in it too.
        e.Graphics.PageUnit = GraphicsUnit.Inch
        e.Graphics.PageScale = 0.01

        ' Moves the origin back by the Left and Top values MarginInfo reports. Form positions are
        ' then measured from that shifted origin rather than from the printer's default origin.
        e.Graphics.TranslateTransform(-wSize.Left, -wSize.Top)

        ' 입원 selects the inpatient form and layout. Any other value, including an unexpected one,
        ' gets the outpatient form with the itemized summary.
        If colPrint.Item("구분") = "입원" Then ' 입원영수증
            e3 = My.Resources.Ipgum
            ' At 300 DPI, DrawImage sizes the bitmap at pixels ÷ 300 inches. The scan therefore
            ' covers the form at its physical size whatever the printer resolution.
            e3.SetResolution(300, 300)
            e.Graphics.DrawImage(e3, 1, 1)
            e3.Dispose()
            If System.IO.File.Exists(MainUt.F도장파일()) Then
                e3 = New Bitmap(MainUt.F도장파일())
                e3.SetResolution(300, 300)
                ' The seal is drawn 85 mm right and 35 mm down on the left copy, then again 105 mm
                ' further right on the second copy.
                e.Graphics.DrawImage(e3, Avg_Row(85), Avg_Row(35))
                e.Graphics.DrawImage(e3, Avg_Row(85) + nRecLen, Avg_Row(35))
                e3.Dispose()
            End If

            TxtPrint_ipwon(e.Graphics, nPageOffset)

            ' The second call draws the same text shifted by one receipt width. Resetting
            ' nColOffset afterward matters: the next page or a later preview would otherwise start
            ' on the right copy.
            nColOffset = nRecLen
            TxtPrint_ipwon(e.Graphics, nPageOffset)

            nColOffset = Avg_Row(0)

            e.HasMorePages = False
        Else
            e3 = My.Resources.Youngsu
            e3.SetResolution(300, 300)
            e.Graphics.DrawImage(e3, 1, 1)
            e3.Dispose()
            If System.IO.File.Exists(MainUt.F도장파일()) Then
                e3 = New Bitmap(MainUt.F도장파일())
                e3.SetResolution(300, 300)
                e.Graphics.DrawImage(e3, Avg_Row(85), Avg_Row(35))
                e.Graphics.DrawImage(e3, Avg_Row(85) + nRecLen, Avg_Row(35))
                e3.Dispose()
            End If

            TxtPrint(e.Graphics, nPageOffset)

            nColOffset = nRecLen
            TxtPrint(e.Graphics, nPageOffset)

            nColOffset = Avg_Row(0)


            ' Without the item file, only the header blocks are printed and the itemized summary
            ' is left out.
            If System.IO.File.Exists(PrtFile) = False Then
                e.HasMorePages = False
                Exit Sub
            End If

            TxtPrint_Youngsu(e.Graphics)

            nColOffset = nRecLen

            TxtPrint_Youngsu(e.Graphics)

            nColOffset = Avg_Row(0)

            e.HasMorePages = False

        End If


    End Sub

    Private Sub TxtPrint_Youngsu(ByVal e3 As Graphics)
        Dim nSerilNo As Integer
        Dim strPrifix, strPsDocterPrifix As String
        Dim nTotSunnabAmt, nTotCoveredBoninAmt, nTotDanAmt As Decimal

        Dim nPosY_Cur As Single
        Dim nPosX_Cur As Single

        Dim MaxSunbabCount As Object
        Dim nTotRow As Integer
        strPrifix = ""
        strPsDocterPrifix = ""

        ' Item rows start at form row 18. Itemized output is allowed while the row is below 22, so
        ' two items at most get their own two-row entries.
        MaxSunbabCount = 18

        nSerilNo = 0
        nTotSunnabAmt = 0
        nTotDanAmt = 0
        nTotCoveredBoninAmt = 0

        nTotRow = MaxSunbabCount
        ' -----------1)
        mrStreamReader = New System.IO.StreamReader((PrtFile))
        Dim columns As String()
        Dim readText As String
        Using oReader As System.IO.StreamReader = mrStreamReader
            ' Stops at the first line whose first field isn't 영수증; any later lines are ignored
            ' even if they match. Each line needs at least ten pipe-separated fields with numbers
            ' in fields 6 to 9, otherwise the indexing or CDec throws.
            Do While mrStreamReader.Peek > -1
                readText = mrStreamReader.ReadLine
                columns = readText.Split("|")
                If columns(0) <> "영수증" Then
                    Exit Do
                End If
                ' Example with five items: items one and two fill rows 18–19 and 20–21. Items
                ' three to five reach the Else branch at row 22 and are totalled.
                If nTotRow < 4 + MaxSunbabCount Then
                    nPosY_Cur = Cmd_x_y(nTotRow)
                    nPosX_Cur = Cmd_x_column(0)
                    TextOut_Left(e3, Strchk(columns(1), 20), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(34), nColSpacing)

                    nPosX_Cur = Cmd_x_column(35)
                    TextOut_Right(e3, NumStr(CDec(columns(6))), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(11), nColSpacing * 2)
                    nPosX_Cur = Cmd_x_column(48)
                    TextOut_Right(e3, NumStr(CDec(columns(7))), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(13), nColSpacing * 2)
                    nPosX_Cur = Cmd_x_column(62)
                    ' The last column shows the sum of fields 8 and 9.
                    TextOut_Right(e3, NumStr(CDec(columns(8)) + CDec(columns(9))), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(23), nColSpacing * 2)

                    nTotRow += 1

                    nPosY_Cur = Cmd_x_y(nTotRow)
                    nPosX_Cur = Cmd_x_column(4)
                    TextOut_Left(e3, Strchk(columns(2), 18), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(30), nColSpacing)

                    nTotRow += 1
                Else
                    ' Only the first totalled item supplies the label, the field 7 amount and the
                    ' second-line text. Later items add only to the two running sums.
                    If nSerilNo = 0 Then
                        strPrifix = columns(1)
                        nTotCoveredBoninAmt = CDec(columns(7))
                        strPsDocterPrifix = columns(2)
                    End If
                    nTotSunnabAmt = nTotSunnabAmt + CDec(columns(6))
                    nTotDanAmt += CDec(columns(8)) + CDec(columns(9))
                    nSerilNo = nSerilNo + 1
                End If
            Loop
        End Using

        If nSerilNo > 0 Then
            nPosY_Cur = Cmd_x_y(nTotRow)
            nPosX_Cur = Cmd_x_column(0)
            ' 차트번호
            TextOut_Left(e3, Strchk(strPrifix, 20), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(34), nColSpacing)
            nPosX_Cur = Cmd_x_column(35)
            TextOut_Right(e3, NumStr(nTotSunnabAmt), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(11), nColSpacing * 2)
            ' Field 7 isn't summed, so its amount is printed only when exactly one item was
            ' totalled.
            If nSerilNo = 1 Then
                nPosX_Cur = Cmd_x_column(48)
                TextOut_Right(e3, NumStr(nTotCoveredBoninAmt), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(13), nColSpacing * 2)
            End If


            nPosX_Cur = Cmd_x_column(62)
            TextOut_Right(e3, NumStr(nTotDanAmt), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(23), nColSpacing * 2)

            If nSerilNo > 1 Then
                ' With several totalled items, the second line is replaced by a count of the
                ' others. Example: three totalled items print "외 2건".
                strPsDocterPrifix = "외 " & (nSerilNo - 1) & "건"
            End If

            nTotRow += 1
            nPosY_Cur = Cmd_x_y(nTotRow)
            nPosX_Cur = Cmd_x_column(4)
            TextOut_Left(e3, Strchk(strPsDocterPrifix, 18), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(30), nColSpacing)
        End If

        ' ---------3)----------
        '5.기납금액(본인부담금)
        nTotRow = 27
        If colPrint.Item("기납금액") <> 0D Then
            nPosY_Cur = Cmd_x_y(nTotRow)
            nPosX_Cur = Cmd_x_column(35)

            nTotRow -= 1
            TextOut_Right(e3, "기    납   금   액", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
            nPosX_Cur = Cmd_x_column(56)
            TextOut_Right(e3, NumStr(CDec(colPrint.Item("기납금액"))) + "원", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
        End If
        If colPrint.Item("미납금액") <> 0D Then
            nPosY_Cur = Cmd_x_y(nTotRow)
            nPosX_Cur = Cmd_x_column(35)

            nTotRow -= 1
            TextOut_Right(e3, "미    납   금   액", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
            nPosX_Cur = Cmd_x_column(56)
            TextOut_Right(e3, NumStr(CDec(colPrint.Item("미납금액"))) + "원", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
        End If
        If colPrint.Item("과소금액") <> 0D Then
            nPosY_Cur = Cmd_x_y(nTotRow)
            nPosX_Cur = Cmd_x_column(35)

            nTotRow -= 1
            TextOut_Right(e3, "과    소   금   액", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
            nPosX_Cur = Cmd_x_column(56)
            TextOut_Right(e3, NumStr(CDec(colPrint.Item("과소금액"))) + "원", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
        End If

    End Sub

    Private Sub _PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint
        '인쇄진행 및 폰트설정
        fSmall = New Font("굴림", 12, GraphicsUnit.World)
        fMid = New Font("굴림", 18, FontStyle.Bold, GraphicsUnit.World)
        fBig = New Font("굴림", 14, FontStyle.Bold, GraphicsUnit.World)
        fName = New Font("굴림", 18, GraphicsUnit.World)
    End Sub

    Private Sub _PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        '인쇄종료 및 자원해제
        If System.IO.File.Exists(PrtFile) = False Then
            System.IO.File.Delete(PrtFile)
        End If

        ' BeginPrint creates new fonts for each job, so these last for one print run only; a
        ' preview followed by a print gets two sets.
        fSmall.Dispose()
        fMid.Dispose()
        fBig.Dispose()
        fName.Dispose()
    End Sub

    Private Sub TxtPrint(ByVal e3 As Graphics, ByVal nDraw As Integer)
        Dim nPosY_Cur As Single
        Dim nPosX_Cur As Single
        Dim strSpace As String

        strSpace = ""

        Dim nRow As Integer

        nRow = 1
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(0)
        ' The confirmation sentence is followed by the 확인 value and left-aligned in a 25 mm box.
        ' DrawString wraps or clips text to its rectangle, so longer text doesn't spill over
        ' neighbouring fields.
        TextOut_Left(e3, "받으신 진료내용과 수납금액이 일치하였음을 확인함" & colPrint.Item("확인"), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(25), nColSpacing)


        nRow = 4
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(0)
        ' The name goes right-aligned in a 68 mm box starting at the left margin, so it ends at
        ' the same point whatever its length.
        TextOut_Right(e3, colPrint.Item("성명"), fMid, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(68), nColSpacing * 2)

        nRow = 6
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        ' The clinic details come from SetInfo rather than colPrint, so they print identically on
        ' every receipt. Each is trimmed and centred in its box.
        TextOut(e3, SetInfo.CompNo.Trim, fMid, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(63), nColSpacing * 2)

        nRow = 8
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.Company.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(30), nColSpacing * 2)

        nPosX_Cur = Cmd_x_column(59)
        TextOut(e3, SetInfo.CompMan.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(19), nColSpacing * 2)

        nRow = 10
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.CompJuso.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(63), nColSpacing * 2)

        nRow = 12
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.CompUp.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(24), nColSpacing * 2)

        nPosX_Cur = Cmd_x_column(53)
        TextOut(e3, SetInfo.CompJong.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(32), nColSpacing * 2)

        'accounting month  insurance gubun

        nRow = 15

        nPosX_Cur = Cmd_x_column(0)
        nPosY_Cur = Cmd_x_y(nRow)
        TextOut(e3, colPrint.Item("진료월"), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(21), nColSpacing * 2)
        nPosX_Cur = Cmd_x_column(22)
        ' The amount is converted with CDec before NumStr formats it, so a non-numeric 보험 value
        ' throws here.
        TextOut_Right(e3, NumStr(CDec(colPrint.Item("보험"))), fBig, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(29), nColSpacing * 2)

        nRow = 28
        nPosX_Cur = Cmd_x_column(44)
        nPosY_Cur = Cmd_x_y(nRow)
        If colPrint.Item("") = "" Then
            TextOut(e3, "", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(10), nColSpacing)
        Else
            TextOut(e3, colPrint.Item(""), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(10), nColSpacing)
        End If
    End Sub

    Private Sub TxtPrint_ipwon(ByVal e3 As Graphics, ByVal nDraw As Integer)
        Dim nPosY_Cur As Single
        Dim nPosX_Cur As Single
        Dim nRow As Integer

        Dim strSpace As String

        strSpace = ""

        nRow = 1
        ' The first row of the inpatient form is raised 2 units (0.02 inch) compared with the
        ' outpatient layout.
        nPosY_Cur = Cmd_x_y(nRow) - 2
        nPosX_Cur = Cmd_x_column(0)
        TextOut_Left(e3, "받으신 진료내용과 수납금액이 일치하였음을 확인함" & colPrint.Item("확인"), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(25), nColSpacing)

        nRow = 1
        nPosY_Cur = Cmd_x_y(nRow) - 2
        nPosX_Cur = Cmd_x_column(25)
        TextOut_Right(e3, "" & colPrint.Item(""), fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(60), nColSpacing)


        nRow = 4
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(0)
        TextOut_Right(e3, colPrint.Item("성명"), fMid, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(68), nColSpacing * 2)

        nRow = 6
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.CompNo.Trim, fMid, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(63), nColSpacing * 2)


        nRow = 8
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.Company.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(30), nColSpacing * 2)

        nPosX_Cur = Cmd_x_column(59)
        TextOut(e3, SetInfo.CompMan.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(19), nColSpacing * 2)

        nRow = 10
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.CompJuso.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(63), nColSpacing * 2)

        nRow = 12
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(22)
        TextOut(e3, SetInfo.CompUp.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(24), nColSpacing * 2)

        nPosX_Cur = Cmd_x_column(53)
        TextOut(e3, SetInfo.CompJong.Trim, fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(32), nColSpacing * 2)


        nRow = 16
        nPosY_Cur = Cmd_x_y(nRow) + 3
        nPosX_Cur = Cmd_x_column(0)
        ' The month field is lowered twice by 3 units, once in nPosY_Cur and again in the call, so
        ' it sits 6 units (0.06 inch) below row 16.
        TextOut(e3, colPrint.Item("진료월"), fMid, bLine, nPosX_Cur, nPosY_Cur + 3, Avg_Row(21), nColSpacing * 2)

        '--------------------------
        Dim i As Integer
        nRow = 20
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(0)


        ' The chart number is formatted and left-padded with '0' to ten characters. Example:
        ' formatted text of four characters gets six leading zeros.
        strSpace = SPACE(10 - Format(colPrint.Item("차트번호"), "########.#").Length).Replace(SPACE(1), "0") & Format(colPrint.Item("차트번호"), "########.#")

        For i = 0 To strSpace.Length - 1
            ' Each character goes centred in its own 6.4 mm box starting 22 mm right of the
            ' margin. Example: the tenth character (i = 9) begins 22 + 57.6 = 79.6 mm in.
            TextOut(e3, strSpace.Substring(i, 1), fMid, bLine, nPosX_Cur + Avg_Row(22) + Avg_Row(6.4) * i, nPosY_Cur, Avg_Row(6.4), nColSpacing * 2)
        Next


        nRow = 22

        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(14)
        ' Claim and patient amounts share row 22, at 14 mm and 58 mm, each lowered by 3 units.
        TextOut(e3, NumStr(CDec(colPrint.Item("청구액"))), fMid, bLine, nPosX_Cur, nPosY_Cur + 3, Avg_Row(27), nColSpacing * 1)

        nRow = 22
        nPosY_Cur = Cmd_x_y(nRow)
        nPosX_Cur = Cmd_x_column(58)
        TextOut(e3, NumStr(CDec(colPrint.Item("부담액"))), fMid, bLine, nPosX_Cur, nPosY_Cur + 3, Avg_Row(27), nColSpacing * 1)


        nRow = 27
        ' Same upward stacking from row 27 as the outpatient summary, so both forms place the
        ' extra amounts in the same spot.
        If colPrint.Item("기납금액") <> 0D Then
            nPosY_Cur = Cmd_x_y(nRow)
            nPosX_Cur = Cmd_x_column(35)
            nRow = nRow - 1
            TextOut_Right(e3, "기    납   금   액", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
            nPosX_Cur = Cmd_x_column(56)
            TextOut_Right(e3, NumStr(CDec(colPrint.Item("기납금액"))) + "원", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)

        End If
        If colPrint.Item("미납금액") <> 0D Then
            nPosY_Cur = Cmd_x_y(nRow)
            nPosX_Cur = Cmd_x_column(35)
            nRow = nRow - 1
            TextOut_Right(e3, "미    납   금   액", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
            nPosX_Cur = Cmd_x_column(56)
            TextOut_Right(e3, NumStr(CDec(colPrint.Item("미납금액"))) + "원", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
        End If
        If colPrint.Item("과소금액") <> 0D Then
            nPosY_Cur = Cmd_x_y(nRow)
            nPosX_Cur = Cmd_x_column(35)
            nRow = nRow - 1
            TextOut_Right(e3, "과    소   금   액", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
            nPosX_Cur = Cmd_x_column(56)
            TextOut_Right(e3, NumStr(CDec(colPrint.Item("과소금액"))) + "원", fSmall, bLine, nPosX_Cur, nPosY_Cur, Avg_Row(20), nColSpacing)
        End If
    End Sub

    Private Function Avg_Row(ByVal intRow As Single) As Single
        ' Converts millimetres to hundredths of an inch. Example: 25.4 mm gives 100 and 10 mm
        ' gives 39.37.
        Avg_Row = intRow / 25.4 * 100
    End Function
    Private Function Len_Width(ByVal n As Single) As Single
        ' Converts inches to hundredths of an inch, for example 1.5 to 150.
        Len_Width = n * 100
    End Function
    Private Function Avg_Column(ByVal n As Single) As Single
        ' The reverse of Avg_Row: hundredths of an inch back to millimetres, so 100 gives 25.4.
        Avg_Column = n / 100 * 25.4
    End Function
    Private Function nMax_Width(ByVal n As Single) As Single
        ' Converts hundredths of an inch back to inches.
        nMax_Width = n / 100
    End Function


    '텍스트출력
    Private Sub TextOut(ByVal e3 As Graphics, _
        ByVal data As String, _
        ByVal font As Font _
        , ByVal brush As Brush _
        , ByVal nX As Single, ByVal nY As Single, ByVal nWidth As Single, ByVal nHeight As Single)

        Dim rect As RectangleF

        rect = New RectangleF(nX, nY, nWidth, nHeight)

        ' Text is centred both ways inside the box.
        TextOutAlignCenter(e3, data, font, brush, rect)

    End Sub

    Private Sub TextOut_Right(ByVal e3 As Graphics, _
           ByVal data As String, _
           ByVal font As Font, _
           ByVal brush As Brush, _
           ByVal rect As RectangleF)

        Dim sf As StringFormat

        sf = New StringFormat
        ' Far alignment right-aligns the text horizontally, and Center keeps it vertically centred
        ' in the box height.
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        e3.DrawString(data, font, brush, rect, sf)

    End Sub

    Private Sub TextOut_Right(ByVal e3 As Graphics, _
         ByVal data As String, _
         ByVal font As Font, _
         ByVal brush As Brush, _
         ByVal nX As Single, _
         ByVal nY As Single, _
         ByVal nWidth As Single, _
         ByVal nHeight As Single)

        Dim rect As RectangleF

        ' Builds the box from position and size so callers can pass the values from Cmd_x_y and
        ' Cmd_x_column directly.
        rect = New RectangleF(nX, nY, nWidth, nHeight)

        TextOut_Right(e3, data, font, brush, rect)

    End Sub

    Private Sub TextOutAlignCenter(ByVal e3 As Graphics, _
        ByVal data As String, _
        ByVal font As Font, _
        ByVal brush As Brush, _
        ByVal rect As RectangleF)

        Dim sf As StringFormat

        sf = New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        e3.DrawString(data, font, brush, rect, sf)

    End Sub

    Private Sub TextOut_Left(ByVal e3 As Graphics, _
         ByVal data As String, _
         ByVal font As Font, _
         ByVal brush As Brush, _
         ByVal rect As RectangleF)

        Dim sf As StringFormat

        sf = New StringFormat
        ' Near alignment starts the text at the box's left edge.
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        e3.DrawString(data, font, brush, rect, sf)


    End Sub

    Private Sub TextOut_Left(ByVal e3 As Graphics, _
    ByVal data As String, _
    ByVal font As Font, _
    ByVal brush As Brush, _
    ByVal nX As Single, _
    ByVal nY As Single, _
    ByVal nWidth As Single, _
    ByVal nHeight As Single)

        Dim rect As RectangleF

        rect = New RectangleF(nX, nY, nWidth, nHeight)

        TextOut_Left(e3, data, font, brush, rect)

    End Sub
    Private Sub Rectangle(ByVal e3 As Graphics, _
       ByVal pen As Pen, _
       ByVal left As Single, _
       ByVal top As Single, _
       ByVal right As Single, _
       ByVal bottom As Single)
        ' CInt rounds half to even, so 40.5 becomes 40 and 41.5 becomes 42.
        e3.DrawRectangle(pLine, CInt(left), CInt(top), CInt(right), CInt(bottom))
    End Sub

#End Region

End Class
