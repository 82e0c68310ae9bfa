Imports VelnoLia.util
Partial Public Class ValraTraCredit
    Inherits System.Windows.Forms.Form

    Public dt거래처 As DataTable
    Public pWORK As String

    Public al일반항목 As ArrayList, xy일반항목 As ArrayList
    Public dict일반항목 As ArrayList, dict일반항목값 As ArrayList

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb마감기준 As System.Windows.Forms.ComboBox
    Friend WithEvents cb입금예정 As System.Windows.Forms.ComboBox
    Friend WithEvents cb입금예정일 As System.Windows.Forms.ComboBox
    Friend WithEvents cb기간 As System.Windows.Forms.ComboBox
    Friend WithEvents cb입금방식 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Fills the grid from the first row of dt거래처 in three passes: fixed fields through cellDB저장,
    ''' then the general items unpacked from the two note columns, then account and VAN fields from
    ''' a second query. When that query returns a row, its values overwrite the ones just written
    ''' from dt거래처.
    ''' </summary>
    Public Sub DB불러오기()
        If arFirC <> "교묘한" Then Exit Sub

        Dim dr As DataRow = dt거래처.Rows(0)
        Call cellDB저장("마감기준", NullToStr(dr("마감기준")))
        Call cellDB저장("입금예정", NullToStr(dr("입금예정일")))
        Call cellDB저장("입금예정일", NullToStr(dr("입금예정날짜")))
        Call cellDB저장("입금방식", NullToStr(dr("입금방식")))
        Call cellDB저장("입금기간", NullToStr(dr("입금기간")))
        Call cellDB저장("임금계좌명", NullToStr(dr("계좌예금주")))
        Call cellDB저장("임금계좌번호", NullToStr(dr("계좌번호")))
        Call cellDB저장("입금은행", NullToStr(dr("입금은행")))
        Call cellDB저장("VAN사", NullToStr(dr("VAN사")))
        Call cellDB저장("가맹점번호", NullToStr(dr("가맹점번호")))
        Call cellDB저장("리더기A/S", NullToStr(dr("리더기A/S")))
        Call cellDB저장("리더기대수", CStr(NullToNum(dr("리더기대수"))))
        Call cellDB저장("결제통보", NullToStr(dr("결제통보")))
        Call cellDB저장("적용요율", NullToStr(dr("적용요율")))
        Call cellDB저장("가맹점부담금", TRA(NullToNum(dr("가맹점부담금")), "원", "수수료", -1, -1).Trim)
        Call cellDB저장("신용카드회사부담금", TRA(NullToNum(dr("신용카드회사부담금")), "건당", "원", -1, -1).Trim)
        ' An account index outside 1..config.x계정최대인덱스, including 0 from a null value, falls back
        ' to 1 before GURARR is indexed.
        Dim nIDX계정번호 As Integer = NullToNum(dr("계정번호"))
        If nIDX계정번호 >= 1 And nIDX계정번호 <= config.x계정최대인덱스 Then
        Else
            nIDX계정번호 = 1
        End If
        Call cellDB저장("가맹점명", SUBS(GURARR(nIDX계정번호), 6, 10000000))

        ' The notes are joined before splitting because dict저장 cuts the packed text at position
        ' 4000, so an entry that straddles the two columns becomes whole again here.
        Dim s As String = NullToStr(dr("기타사항1")) + NullToStr(dr("기타사항2"))
        ' Each saved entry ends with "))", so the split gives one piece per entry plus an empty
        ' trailing piece, which the length test leaves out.
        Dim sa() As String = Split(s, "))")
        Dim i As Integer
        For i = 0 To sa.Length - 1
            If sa(i) Is Nothing Then Continue For
            If sa(i).Length > 0 Then
                Dim ss As String() = drSPLIT(sa(i), "=", 2, 1000)
                dict일반항목.Add(ss(0))
                dict일반항목값.Add(ss(1))
            End If
        Next

        ' Every configured item cell is rewritten: it gets the parsed value when its name is in
        ' dict일반항목 and is blanked otherwise, so the grid shows only saved entries.
        For i = 0 To al일반항목.Count - 1
            Dim nRow일반항목 As Integer = xy일반항목(i)(0)
            Dim nColumn일반항목 As Integer = xy일반항목(i)(1)

            Dim ndx As Integer = dict일반항목.IndexOf(al일반항목(i))
            Try
                If ndx > -1 Then
                    fpS.Cells(nRow일반항목, nColumn일반항목).Text = dict일반항목값(ndx)
                Else
                    fpS.Cells(nRow일반항목, nColumn일반항목).Text = ""
                End If
            Catch ex As Exception
                F에러리포트("교묘한일반항목" & al일반항목(i) & "  " & dict일반항목값(ndx), "exit함수없음", False)
            End Try

            ' The reader cells are locked when the 리더기잠금 setting is non-zero, and are always
            ' locked when pWORK is "신규".
            If al일반항목(i) = "리더기Ⅰ" OrElse al일반항목(i) = "리더기Ⅱ" Then
                fpS.Cells(nRow일반항목, nColumn일반항목).Locked = BooIF(cfg숫자("리더기잠금", "0", "") = 0, False, True)
                If pWORK = "신규" Then fpS.Cells(nRow일반항목, nColumn일반항목).Locked = True
            End If
        Next

        dr = Nothing

        ' The query reads rows of the table named in the 테이블 column whose 임시코드 is empty, and only
        ' the first such row is used.
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Dim sql As String = "select * from " & dt거래처.Rows(0)("테이블") & " where 임시코드 =''"

        Dim da As New OleDb.OleDbDataAdapter(sql, cn)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Call cellDB저장("임금계좌명", NullToStr(dt.Rows(0)("계좌예금주")))
            Call cellDB저장("임금계좌번호", NullToStr(dt.Rows(0)("계좌번호")))
            Call cellDB저장("입금은행", NullToStr(dt.Rows(0)("입금은행")))
            Call cellDB저장("VAN사", NullToStr(dt.Rows(0)("VAN사")))
            Call cellDB저장("가맹점번호", NullToStr(dt.Rows(0)("가맹점번호")))
        End If

    End Sub

    ''' <summary>
    ''' acwd holds field names and acwe holds a (row, column) pair at the same index, for cellDB저장;
    ''' acwf gates the combo handlers and every edit handler sets acwg.
    ''' </summary>
    Private acwd, acwe As ArrayList
    Private acwf, acwg As Boolean
    ''' <summary>
    ''' Each combo handler copies its text into the matching item cell through cell일반저장, but does
    ''' nothing at all while acwf is False; cb기간 writes the item "입금기간".
    ''' </summary>
    Private Sub cb마감기준_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb마감기준.SelectedIndexChanged
        If acwf = False Then Exit Sub
        acwg = True
        Call cell일반저장("마감기준", cb마감기준.Text)
    End Sub
    Private Sub cb입금예정_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb입금예정.SelectedIndexChanged
        If acwf = False Then Exit Sub
        acwg = True
        Call cell일반저장("입금예정", cb입금예정.Text)
    End Sub
    Private Sub cb입금예정일_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb입금예정일.SelectedIndexChanged
        If acwf = False Then Exit Sub
        acwg = True
        Call cell일반저장("입금예정일", cb입금예정일.Text)
    End Sub
    Private Sub cb입금방식_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb입금방식.SelectedIndexChanged
        If acwf = False Then Exit Sub
        acwg = True
        Call cell일반저장("입금방식", cb입금방식.Text)
    End Sub
    Private Sub cb기간_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cb기간.SelectedIndexChanged
        If acwf = False Then Exit Sub
        acwg = True
        Call cell일반저장("입금기간", cb기간.Text)
    End Sub



    ''' <summary>
    ''' Looks the name up in al일반항목 and writes to the cell stored at the same index in xy일반항목; names
    ''' that are not listed are ignored.
    ''' </summary>
    Public Sub cell일반저장(ByVal c필드 As String, ByVal c값 As String)
        Dim ndx As Integer = al일반항목.IndexOf(c필드)
        If ndx > -1 Then
            Dim nX As Integer = xy일반항목(ndx)(0)
            Dim nY As Integer = xy일반항목(ndx)(1)
            fpS.Cells(nX, nY).Text = c값
        End If
    End Sub

    ''' <summary>
    ''' Reads the parsed lists rather than the grid, so it reflects the last load or save, not
    ''' unsaved cell edits, and returns "" for an unknown name.
    ''' </summary>
    Public Function seek일반검색(ByVal c필드 As String) As String
        Dim ndx As Integer = dict일반항목.IndexOf(c필드)
        If ndx > -1 Then
            Return dict일반항목값(ndx)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Uses the acwd/acwe field map, not the general-item lists; names that are not in acwd are
    ''' ignored.
    ''' </summary>
    Public Sub cellDB저장(ByVal c필드 As String, ByVal c값 As String)
        Dim ndx As Integer = acwd.IndexOf(c필드)
        If ndx > -1 Then
            Dim nX As Integer = acwe(ndx)(0)
            Dim nY As Integer = acwe(ndx)(1)
            fpS.Cells(nX, nY).Text = c값
        End If
    End Sub
    ''' <summary>
    ''' Reconciles the lists with the grid. Trimmed non-blank text updates an existing entry or is
    ''' appended, and a blank cell removes its entry from both lists at the same index. For example,
    ''' A=1 with A blanked is removed, and a new B="x" goes to the end. Entries whose names are not
    ''' in al일반항목 are kept unchanged.
    ''' </summary>
    Private Sub bt저장_Click(sender As System.Object, e As System.EventArgs) Handles bt저장.Click
        If Not arFirC = "교묘한" Then Exit Sub

        Dim i As Integer
        Dim s상이변수 As String = ""
        For i = 0 To al일반항목.Count - 1
            Dim nRow일반항목 As Integer = xy일반항목(i)(0)
            Dim nColumn일반항목 As Integer = xy일반항목(i)(1)
            Dim ndx일반항목 As Integer = dict일반항목.IndexOf(al일반항목(i))
            If fpS.Cells(nRow일반항목, nColumn일반항목).Text.Trim.Length > 0 Then
                If ndx일반항목 > -1 Then
                    dict일반항목값(ndx일반항목) = fpS.Cells(nRow일반항목, nColumn일반항목).Text.Trim
                Else
                    dict일반항목.Add(al일반항목(i))
                    dict일반항목값.Add(fpS.Cells(nRow일반항목, nColumn일반항목).Text.Trim)
                End If
            Else
                If ndx일반항목 > -1 Then
                    dict일반항목.RemoveAt(ndx일반항목)
                    dict일반항목값.RemoveAt(ndx일반항목)
                End If
            End If
        Next
        ' This only changes the in-memory row of dt거래처; nothing in this method writes to the
        ' database.
        Call dict저장()

        DialogResult = DialogResult.OK
        Me.Close()

    End Sub
    ''' <summary>
    ''' Packs every entry as name=value)) in list order. The first 4000 positions go to 기타사항1 and
    ''' the next 4000 to 기타사항2; a 5000-character string splits 4000 + 1000, and text past position
    ''' 8000 is not stored.
    ''' </summary>
    Public Sub dict저장()
        If arFirC = "교묘한" Then
        Else
            Exit Sub
        End If

        Dim i As Integer
        Dim s상이변수 As String = ""
        For i = 0 To dict일반항목.Count - 1
            s상이변수 &= dict일반항목(i) & "=" & dict일반항목값(i) & "))"
        Next

        dt거래처.Rows(0)("기타사항1") = SUBS(s상이변수, 1, 4000)
        dt거래처.Rows(0)("기타사항2") = SUBS(s상이변수, 4001, 4000)

    End Sub


    Private Sub bt취소_Click(sender As System.Object, e As System.EventArgs) Handles bt취소.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape cancels the dialog like bt취소, and any other key marks acwg.
    ''' </summary>
    Private Sub fp_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                DialogResult = DialogResult.Cancel
                Me.Close()
            Case Else
                acwg = True
        End Select
    End Sub


    Private Sub fp_TextChanged(sender As System.Object, e As System.EventArgs) Handles fp.TextChanged
        acwg = True
    End Sub
    ''' <summary>
    ''' Moves fpS into fp as its only sheet, sets it up for preview without headers, and opens
    ''' frmPREVIEW with a cl체인모터한페이지인쇄 document.
    ''' </summary>
    Private Sub bt인쇄_Click(sender As System.Object, e As System.EventArgs) Handles bt인쇄.Click
        If arFirC = "교묘한" Then


            Dim iS이메일 As Boolean

            Dim c = New cl체인모터한페이지인쇄
            c.is이메일 = iS이메일
            Dim s As New frmPREVIEW
            s.is이메일 = iS이메일

            c.n대용여백주기 = 50
            c.Fp갑 = fp
            ' Clearing removes every other sheet from the on-screen spread, so sheet 0, which
            ' OnBeginPrint measures, is fpS.
            c.Fp갑.Sheets.Clear()
            c.Fp갑.Sheets.Add(fpS)
            With c.Fp갑.Sheets(0)
                With .PrintInfo
                    .ShowColumnHeaders = False
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                End With
            End With
            ' These shared counters drive OnPrintPage: with TotalPage 1 and PageEnd 99999,
            ' printing stops after page 1.
            PageStart = 1
            PageEnd = 99999
            TotalPage = 1
            s.PD = c
            s.autoCenter = True
            s.is중간범위인쇄 = True
            s.ShowDialog()
            s.Dispose()

        End If

    End Sub

End Class
''' <summary>
''' Prints one spread page per call to OnPrintPage. It draws the same image to the printer and to an
''' off-screen bitmap, and the bitmap can be saved as PNG. OnBeginPrint must run first to record the
''' paper size.
''' </summary>
Public Class cl체인모터한페이지인쇄
    Inherits Printing.PrintDocument
    Public is이메일 As Boolean = False
    Public f As fp유틸
    Public nOutMargV As Double = 0 '인쇄위치조절세로
    Public nOutMargH As Double = 0 '인쇄위치조절가로
    Public nOutMargB As Double = 0 '인쇄위치조절여백
    ''' <summary>
    ''' nCharV is a vertical unit of one hundredth of the paper height; for a height of 1169, nCharV
    ''' is 11.69, so the five-unit drop in OnPrintPage is about 58.
    ''' </summary>
    Public nCharH As Decimal, nCharV As Decimal
    ''' <summary>
    ''' This is a left offset added to the drawing X; bt인쇄 sets it to 50.
    ''' </summary>
    Public n대용여백주기 As Integer
    Public Fp갑 As FarPoint.Win.Spread.FpSpread  '인쇄할 내용이 있는 스프레드
    Public Fp을 As FarPoint.Win.Spread.FpSpread  '인쇄할 내용이 있는 스프레드


    Private prtFont As New Font("굴림", 8, FontStyle.Regular, GraphicsUnit.Point)
    Private prtBrush As New SolidBrush(Drawing.Color.Black)
    Private n갑지너비 As Integer = 0  ' 출력 할 갑지 너비
    Private n갑지열높이 As Integer  ' 출력 할 "갑지" 열높이
    Private n갑지합계행높이 As Integer  ' 출력 할 "갑지" 합계 행높이 
    Private n갑지합계행높이2 As Integer  ' 출력 할 "갑지" 합계 행높이  

    Private n을지너비 As Integer  ' 출력 할 "을지" 너비
    Private n을지열높이 As Integer   ' 출력 할 "을지" 열높이
    Private n을지합계행높이 As Integer  ' 출력 할 "을지" 합계 행높이

    Private n인쇄영역너비 As Integer ' 인쇄영역 너비
    Private n용지높이 As Integer ' 용지 높이
    Private n용지너비 As Integer ' 용지 너비

    ''' <summary>
    ''' Records the paper size in PaperSize units and sums the widths of the visible columns of
    ''' sheet 0 into n갑지너비.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As Printing.PrintEventArgs)
        If arFirC = "교묘한" Then
            MyBase.OnBeginPrint(ev)
            n용지높이 = Me.DefaultPageSettings.PaperSize.Height
            n용지너비 = Me.DefaultPageSettings.PaperSize.Width
            nCharV = n용지높이 / 100
            nCharH = prtFont.Size * 0.74
            n갑지너비 = 0

            For i2 As Integer = 0 To Me.Fp갑.Sheets(0).ColumnCount - 1
                If Me.Fp갑.Sheets(0).Columns(i2).Visible Then
                    n갑지너비 += Me.Fp갑.Sheets(0).Columns(i2).Width
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each call advances PAGE. Page 1 draws page 0 of Fp갑, and later pages draw page PAGE-2 of
    ''' Fp을.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        If arFirC = "교묘한" Then
            MyBase.OnPrintPage(e)
        Else
            Exit Sub
        End If

        Dim nY As Integer = e.PageBounds.Y + n갑지열높이 + Me.nOutMargV
        PAGE = PAGE + 1
        Dim nX As Integer = 0
        Dim nY2 As Integer
        Dim nXW As Integer, nYH As Integer
        Dim nY0 As Integer
        nY2 = nY + nCharV * 5
        nY0 = nY2
        nXW = n용지너비
        nYH = n용지높이
        ' nX starts at 0, so whenever n대용여백주기 is non-zero nX becomes exactly that value; with 50,
        ' the rectangle starts at X = 50.
        If (nX + n대용여백주기) <> 0 Then nX = nX + n대용여백주기
        ' The rectangle uses the full paper width and height even though it starts at the offsets.
        Dim prtAreaRECT As New Rectangle(nX, nY0, nXW, n용지높이)
        ' A TotalPage of 0 means there is nothing to print, so PAGE is reset and the job ends.
        If TotalPage = 0 Then
            PAGE = 0
            e.HasMorePages = False
            Exit Sub
        End If

        ' Pages outside PageStart..PageEnd are still counted but are not drawn or saved.
        If ((PAGE >= PageStart) And (PAGE <= PageEnd)) Then
            Dim W1 As Integer = e.PageBounds.Width
            Dim H1 As Integer = e.PageBounds.Height
            ' When the page bounds report zero width, the printable area is used for the bitmap
            ' size.
            If W1 = 0 Then
                W1 = e.PageSettings.PrintableArea.Width
                H1 = e.PageSettings.PrintableArea.Height
            End If

            ' The bitmap receives the same drawing as the printer, so the saved PNG matches the
            ' printed page.
            Dim map As New Bitmap(W1, H1)
            Dim gm As Graphics = Graphics.FromImage(map)

            If PAGE = 1 Then
                Me.Fp갑.OwnerPrintDraw(e.Graphics, prtAreaRECT, 0, 1)
                Me.Fp갑.OwnerPrintDraw(gm, prtAreaRECT, 0, 1)
            Else
                Me.Fp을.OwnerPrintDraw(e.Graphics, prtAreaRECT, PAGE - 2, 1)
                Me.Fp을.OwnerPrintDraw(gm, prtAreaRECT, PAGE - 2, 1)
            End If
            If is이메일 Then
                ' Each file is named from PAGE under C:\메일전송\, and Bitmap.Save throws if that
                ' folder does not exist.
                map.Save("C:\메일전송\" + STRZERO(PAGE, 3) + ".png", System.Drawing.Imaging.ImageFormat.Png)
            End If
            gm.Dispose()
            map.Dispose()
        End If

        ' Printing stops at TotalPage or PageEnd, whichever comes first, and PAGE is reset to 0 so
        ' the next run starts at page 1.
        If (PAGE >= TotalPage) Or PAGE >= PageEnd Then
            PAGE = 0
            e.HasMorePages = False
            Exit Sub '디버그를 할때 이문구를 주석처리하면 마지막장외에 계속 출력물이 쌓인다.
        End If
        e.HasMorePages = True
    End Sub

End Class
