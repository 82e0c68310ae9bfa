Imports System.Drawing.Printing


''' <summary>
''' Both the screen where users edit the layout and the print engine use the one template sheet
''' Fp거래. At print time each row of FPS is written into that sheet and drawn into one slot on the
''' page.
''' </summary>
Public Class frm거래표_4등분농수산

    ''' <summary>
    ''' Column locator for FPS. f.pos turns a column name into the index that F영수증이미지 reads.
    ''' </summary>
    Public f As fp유틸
    Public is넉장인쇄 As Boolean
    Dim m_TaxType As String
    ''' <summary>
    ''' Passed to VatUtil.sv공급자대체 for every supplier field, so all supplier text on a statement
    ''' comes from the same source.
    ''' </summary>
    Public p지점이동공급자 As String
    ''' <summary>
    ''' Together with cfgFORMDIRECT these decide in F거래인쇄 whether to open the preview or print
    ''' directly.
    ''' </summary>
    Public is개별환경적용 As Boolean
    Public is미리보기 As Boolean
    Public is도장인쇄 As Boolean

    ''' <summary>
    ''' Set from PaperInput.F용지카운트 on every print. When False, row 25 gets fixed text instead of the
    ''' record's 열14.
    ''' </summary>
    Dim is숫자화일있음 As Boolean
    Dim is세로배열 As Boolean
    Dim p숫자경로 As String
    Dim p숫자파일 As String
    Dim p폰트키 As String
    Dim p폰트기본값 As String
    ''' <summary>
    ''' Source sheet with one statement per row. Its RowCount is the record count that drives
    ''' TotalPage and the page plan.
    ''' </summary>
    Dim FPS As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Guard flag, true while code copies sheet sizes into the up-down controls. It keeps
    ''' NumericUpDown2_ValueChanged from writing those values back to the sheet.
    ''' </summary>
    Dim is사이즈설정중 As Boolean

    Dim is로드 As Boolean
    ''' <summary>
    ''' Font groups, each {label, first row, first col, last row, last col, alignment}. The index of
    ''' an entry equals its index in cb폰트.
    ''' </summary>
    Dim m_FntArray As ArrayList

    ''' <summary>
    ''' Declared WithEvents, so assigning a new PrintDocument in F거래인쇄 moves the BeginPrint,
    ''' PrintPage and EndPrint handlers to the new instance.
    ''' </summary>
    Dim WithEvents aDoc As System.Drawing.Printing.PrintDocument
    Dim m_RowHeight As Decimal
    Dim m_ColWidth As Decimal


    Dim dr인쇄Font As Font
    ''' <summary>
    ''' p1(0) is the template width (the sum of column widths). P2(0) is its height (the sum of row
    ''' heights plus 1 per row). Both are filled in BeginPrint.
    ''' </summary>
    Dim p1 As Integer()
    Dim P2 As Integer()
    Dim Pcol As Integer
    Dim PaperHEIGHT As Integer
    Dim PaperWidth As Integer
    Dim FP가열 As Integer
    Dim FP나열 As Integer
    ''' <summary>
    ''' Slot index into ar페이지 where the first page starts printing. PrintPage resets it to 0 after
    ''' the first page, so later pages fill from the first slot.
    ''' </summary>
    Dim p시작위치 As Integer
    Dim p현재행 As Integer
    Dim p총행수 As Integer
    ''' <summary>
    ''' One entry per printed page: {first record index, first slot}. BeginPrint builds it and
    ''' PrintPage reads entry Page-1.
    ''' </summary>
    Dim ar페이지용 As ArrayList
    ''' <summary>
    ''' Top-left offsets of the slots on one sheet, relative to the page origin.
    ''' </summary>
    Dim ar페이지 As ArrayList
    Dim bm_stamp As Bitmap


#Region " Windows Form 디자이너에서 생성한 코드 "

    '이 호출은 Windows Form 디자이너에 필요합니다.
    Public Sub New()
        MyBase.New()

        '이 호출 뒤에 InitializeComponent()를 추가하십시오.
        InitializeComponent()

        '내가 만들경우 CreateHandle 한다
        Dim myHandle = MyBase.Handle

    End Sub

#End Region


    ''' <summary>
    ''' Must run before F콤보아이템추가, bt폰트변경_Click and F콤보일관성적용, which all index m_FntArray. Keep the
    ''' entry order fixed: the saved font string is built in index order and each font is rebuilt
    ''' from it by index. For example, 글꼴5 covers rows 8 to 18 of column 1.
    ''' </summary>
    Private Sub F폰트배열생성()
        m_FntArray = New ArrayList
        m_FntArray.Add(New Object() {"글꼴1", 3, 1, 3, 1, FarPoint.Win.Spread.CellHorizontalAlignment.Left})
        m_FntArray.Add(New Object() {"글꼴2", 5, 1, 5, 1, 1})
        m_FntArray.Add(New Object() {"글꼴3", 2, 2, 2, 2, FarPoint.Win.Spread.CellHorizontalAlignment.Center})
        m_FntArray.Add(New Object() {"글꼴4", 4, 4, 7, 4, 1})
        m_FntArray.Add(New Object() {"글꼴5", 8, 1, 18, 1, 1})
        m_FntArray.Add(New Object() {"글꼴6", 8, 2, 18, 2, FarPoint.Win.Spread.CellHorizontalAlignment.Right})
        m_FntArray.Add(New Object() {"글꼴7", 8, 4, 18, 4, 3})
        m_FntArray.Add(New Object() {"글꼴8", 8, 5, 18, 5, 3})
        m_FntArray.Add(New Object() {"글꼴9", 19, 2, 24, 5, 3})
        m_FntArray.Add(New Object() {"글꼴10", 25, 1, 25, 1, 2})
        m_FntArray.Add(New Object() {"글꼴11", 6, 1, 6, 1, 1})
    End Sub


    Private Sub fp영수증_Print_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True


        ' cfgFCOLOR 0 keeps the system colour; any other value applies the menu colour, the yellow
        ' skin and matching button colours.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색

            Fp거래_S.ActiveSkin = YellowSkin
            util.F버튼색상처리(Me.BackColor, bt폰트변경, bt상세설명, btDefault, bt저장, bt취소)
        End If

        ' The font groups must exist before F콤보아이템추가 applies them. Sizes are loaded last, and the
        ' up-down controls are then synced from them.
        F폰트배열생성()
        F콤보아이템추가()
        F기본테이블생성()

        TabControl1_SelectedIndexChanged(sender, e)
        is로드 = True
    End Sub


    Sub F거래인쇄()


        With Fp거래.Sheets(0)
            ' The second ClearRange argument True clears only data, so fonts, spans and alignment
            ' remain for printing.
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            ' Removes the lavender that F콤보아이템추가 paints on font-group cells so it does not appear
            ' in print.
            .Cells.Item(0, 0, .RowCount - 1, .ColumnCount - 1).BackColor = Color.Transparent
        End With

        With Fp거래.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = is세로배열
            .ShowRowHeaders = False
            .Preview = True

            .UseMax = False
            .ShowBorder = False
        End With

        ' A range of 1 to 99999 puts no real limit on PrintPage. TotalPage is one per record, and
        ' 0 makes PrintPage stop at once.
        PageStart = 1
        PageEnd = 99999
        TotalPage = FPS.RowCount
        Dim PaperInput As New PaperInput
        is숫자화일있음 = PaperInput.F용지카운트(TotalPage, False)
        aDoc = New System.Drawing.Printing.PrintDocument


        Dim tName As String
        tName = cfgRead(stINIletter, "", "").TrimEnd()
        Dim is출력 As Boolean = True

        ' Preview is used when no individual setting applies and cfgFORMDIRECT is 1, or when an
        ' individual setting applies with is미리보기 set. Every other case prints directly.
        If (is개별환경적용 = False And cfgFORMDIRECT = 1) Or (is개별환경적용 = True And is미리보기 = True) Then

            Dim PV As frmPREVIEW = New frmPREVIEW()
            If F프린터체크(tName) Then aDoc.PrinterSettings.PrinterName = tName
            PV.PD = aDoc
            PV.is중간범위인쇄 = True

            PV.isLandScape = False

            PV.autoCenter = False
            PV.ShowDialog()
            PV.Dispose()

        Else

            PrtDlg.Document = aDoc
            ' A valid configured printer is used without asking. Otherwise, in mode 2 the print
            ' dialog is shown and Cancel skips printing; in any other mode the default printer is
            ' used.
            If F프린터체크(tName) Then
                aDoc.PrinterSettings.PrinterName = tName
            Else
                If cfgFORMDIRECT = 2 Then
                    If PrtDlg.ShowDialog() = DialogResult.Cancel Then
                        is출력 = False
                    End If

                End If
            End If

            If is출력 Then

                ' Print failures are reported in a message box instead of propagating.
                Try
                    aDoc.Print()
                Catch ex As Exception
                    MsgBox("사용할 수 있는 프린터가 설치되지 않았거나, 해당 문서에 맞게 사용자가 잘못 설정하였습니다." _
                            + vbCrLf + vbCrLf + "프린터 설정을 확인해 보시고, 다시 시도해 주십시요..." _
                            , MsgBoxStyle.Critical, "인쇄할수 없습니다.....!")
                End Try
            End If

        End If

    End Sub


    ''' <summary>
    ''' Sets the cell defaults, then loads the stored widths and heights. The flag is held so that
    ''' control updates during loading do not resize rows back.
    ''' </summary>
    Private Sub F기본테이블생성()


        With Fp거래.Sheets(0)
            .DefaultStyle.CellType = TxtCell
            .DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

            is사이즈설정중 = True

            fpUTIL.F폭줄디자인(Fp거래.Sheets(0), p숫자경로, p숫자파일)
            is사이즈설정중 = False

            MainUt.F스프레드콘트롤키무력화(Fp거래)


        End With


    End Sub
    ''' <summary>
    ''' Fonts are saved first, then sizes, and the form closes only after both.
    ''' </summary>
    Private Sub bt저장_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt저장.Click
        F콤보일관성적용()
        fpUTIL.F폭줄저장(Fp거래.Sheets(0), p숫자파일)
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt취소.Click
        If MsgBox("변경된 사항을 저장하지 않고*" + vbCrLf + "그냥 닫으시겠습니까?", MsgBoxStyle.YesNo, "종료") = MsgBoxResult.No Then Exit Sub

        Me.Close()
    End Sub

    Private Sub btDefault_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles btDefault.Click
        If MsgBox("기본환경으로 돌리시겠습니까?", MsgBoxStyle.YesNo, "다시쓰기") = MsgBoxResult.No Then Exit Sub

        ' The layout is rebuilt with an empty file name in place of p숫자파일. The font default is
        ' stored at once, so the font reset stands even if the form is later closed with 취소.
        Call fpUTIL.F폭줄디자인(Fp거래.Sheets(0), p숫자경로, "")
        cfg(p폰트키, p폰트기본값)

        F콤보아이템추가()
        ' Re-syncs the margin controls with the reset sheet sizes.
        TabControl1_SelectedIndexChanged(a, b)


    End Sub

    ''' <summary>
    ''' Rows 4 to 7 are kept at one height. For example, dragging row 5 to 24 also sets rows 4, 6
    ''' and 7 to 24.
    ''' </summary>
    Private Sub Fp거래_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp거래.RowHeightChanged, Fp거래.RowHeightChanged

        Dim irow As Integer

        irow = b.RowList.Item(0).Index


        If irow >= 4 And irow <= 7 Then
            With Fp거래.Sheets(0)
                Dim rowheight As Integer = .Rows(irow).Height
                Dim i As Integer
                For i = 4 To 7
                    If i <> irow Then .Rows(i).Height = rowheight
                Next
            End With

        End If


        ' Row 0 is the top margin. A height above the control's Maximum makes the assignment
        ' throw; the Catch clamps both to that Maximum, for example 150 becomes 120.
        If irow = 0 Then
            is사이즈설정중 = True
            Try
                up윗여백.Value = Fp거래.Sheets(0).Rows(0).Height
            Catch ex As Exception
                up윗여백.Value = up윗여백.Maximum
                Fp거래.Sheets(0).Rows(0).Height = up윗여백.Maximum
            End Try

            is사이즈설정중 = False
        End If

        ' Row 25 is the bottom adjustment and is mirrored into up하단조정 under the guard flag.
        If irow = 25 Then
            is사이즈설정중 = True
            up하단조정.Value = Fp거래.Sheets(0).Rows(25).Height
            is사이즈설정중 = False
        End If

    End Sub


    Private Sub Fp거래_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp거래.ColumnWidthChanged

        Dim icol As Integer = b.ColumnList.Item(0).Index


        ' Column 0 is the left margin and is mirrored into up왼쪽여백.
        If icol = 0 Then
            is사이즈설정중 = True

            up왼쪽여백.Value = Fp거래.Sheets(0).Columns(0).Width
            is사이즈설정중 = False
        End If

    End Sub

    ''' <summary>
    ''' The dialog opens with the font of the group's first cell, and the chosen font is applied to
    ''' the whole range.
    ''' </summary>
    Private Sub bt폰트변경_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt폰트변경.Click

        Dim iSelect As Integer = cb폰트.SelectedIndex
        Me.FontDlg.Font = Fp거래_S.Cells(CInt(m_FntArray.Item(iSelect)(1)), CInt(m_FntArray.Item(iSelect)(2))).Font
        If FontDlg.ShowDialog() <> DialogResult.Cancel Then
            Fp거래_S.Cells(CInt(m_FntArray.Item(iSelect)(1)), CInt(m_FntArray.Item(iSelect)(2)), CInt(m_FntArray.Item(iSelect)(3)), CInt(m_FntArray.Item(iSelect)(4))).Font = Me.FontDlg.Font
        End If
    End Sub

    ''' <summary>
    ''' Reads each group's font from its first cell, joins the strings in index order and stores
    ''' them under p폰트키.
    ''' </summary>
    Sub F콤보일관성적용()
        Dim i As Integer
        Dim strTemp As String = ""

        For i = 0 To m_FntArray.Count - 1
            strTemp = strTemp & util.F폰트문자열생성(Fp거래_S.Cells(CInt(m_FntArray.Item(i)(1)), CInt(m_FntArray.Item(i)(2))).Font)
        Next

        cfg(p폰트키, strTemp)

    End Sub

    ''' <summary>
    ''' Refills the combo, applies each group's alignment and saved font, and paints the groups
    ''' lavender so they stand out on screen.
    ''' </summary>
    Private Sub F콤보아이템추가()
        Dim i As Integer
        cb폰트.Items.Clear()
        For i = 0 To m_FntArray.Count - 1
            cb폰트.Items.Add(m_FntArray.Item(i)(0))


            Fp거래.Sheets(0).Cells(CInt(m_FntArray.Item(i)(1)), CInt(m_FntArray.Item(i)(2)), CInt(m_FntArray.Item(i)(3)), CInt(m_FntArray.Item(i)(4))).HorizontalAlignment = CInt(m_FntArray.Item(i)(5))

        Next


        cb폰트.SelectedIndex = 0

        Dim strTemp As String = cfgRead(p폰트키, p폰트기본값, "")

        ' An empty stored value is replaced by p폰트기본값, which is written back, so later reads find
        ' a value.
        If strTemp.Trim = "" Then
            strTemp = p폰트기본값
            cfg(p폰트키, strTemp)
        End If

        For i = 0 To m_FntArray.Count - 1
            ' F폰트객체생성 receives the group index and the whole saved string.
            Fp거래_S.Cells(CInt(m_FntArray.Item(i)(1)), CInt(m_FntArray.Item(i)(2)), CInt(m_FntArray.Item(i)(3)), CInt(m_FntArray.Item(i)(4))).Font = F폰트객체생성(i, strTemp)
            Fp거래_S.Cells(CInt(m_FntArray.Item(i)(1)), CInt(m_FntArray.Item(i)(2)), CInt(m_FntArray.Item(i)(3)), CInt(m_FntArray.Item(i)(4))).BackColor = Color.FromArgb(192, 192, 255)
        Next
    End Sub

    ''' <summary>
    ''' Any one change writes all three controls back to the sheet. It does nothing while is사이즈설정중
    ''' is set.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles up왼쪽여백.ValueChanged, up윗여백.ValueChanged, up하단조정.ValueChanged
        If is사이즈설정중 = True Then Exit Sub


        Select Case TabControl1.SelectedIndex
            Case 0
                Fp거래_S.Columns(0).Width = up왼쪽여백.Value

                Fp거래_S.Rows(0).Height = up윗여백.Value
                Fp거래_S.Rows(25).Height = up하단조정.Value

        End Select
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        is사이즈설정중 = True
        Select Case TabControl1.SelectedIndex
            Case 0
                ' Maximum is set before the copies so that the Catch below clamps to 120.
                up윗여백.Maximum = 120

                up왼쪽여백.Value = Fp거래_S.Columns(0).Width

                Try
                    up윗여백.Value = Fp거래_S.Rows(0).Height
                Catch ex As Exception
                    up윗여백.Value = up윗여백.Maximum
                    Fp거래_S.Rows(0).Height = up윗여백.Maximum
                End Try
                up하단조정.Value = Fp거래_S.Rows(25).Height

        End Select
        is사이즈설정중 = False


    End Sub

    Private Sub frm영수증_Print_KeyDown(ByVal a As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt상세설명_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt상세설명.Click
        Dim spop As New QNAhelp

        spop.url = UtilWebService.url_Help(30)
        spop.Show()

    End Sub


    Private Sub aDoc_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles aDoc.BeginPrint

        '여기서 각 높이 계산해서 세팅 해주어야 한다.

        PaperHEIGHT = aDoc.DefaultPageSettings.PaperSize.Height
        PaperWidth = aDoc.DefaultPageSettings.PaperSize.Width
        ' PaperSize is in hundredths of an inch. m_ColWidth doubled, plus cfgGPR_LEFT, gives the
        ' left offset in PrintPage.
        m_RowHeight = PaperHEIGHT / 100
        m_ColWidth = dr인쇄Font.Size * 0.74

        util.arrIntFILL(p1, 0)
        util.arrIntFILL(P2, 0)


        ' With the designer widths 18+119+30+17+61+74+19, p1(0) is 338. 27 rows of 18 give P2(0) =
        ' 27×19 = 513.
        For Pcol = 0 To Fp거래.Sheets(0).ColumnCount - 1
            p1(0) += Fp거래.Sheets(0).Columns(Pcol).Width
        Next

        For Pcol = 0 To Fp거래.Sheets(0).RowCount - 1
            P2(0) += Fp거래.Sheets(0).Rows(Pcol).Height + 1
        Next

        ' Mode 1 gives a 2×2 grid (four statements per sheet). Any other value gives a single
        ' slot.
        If util.cfg숫자(cfg전표, cfg전표종수, "") = 1 Then
            FP가열 = 2
            FP나열 = 2

        Else
            FP가열 = 1
            FP나열 = 1
        End If

        ar페이지 = New ArrayList
        ar페이지용 = New ArrayList

        Dim x As Integer
        Dim y As Integer
        Dim ix As Integer
        Dim iy As Integer
        Dim p As Integer
        Dim q As Integer
        Dim iPageHeight As Integer
        Dim iPageWidth As Integer
        Dim iRecord As Integer
        Dim iStartRecord As Integer
        Dim iStartSlot As Integer

        x = 0
        y = 0

        With Fp거래_S
            For p = 0 To .Rows.Count - 1
                iPageHeight += .Rows(p).Height + 1
            Next

            For p = 0 To .Columns.Count - 1
                iPageWidth += .Columns(p).Width
            Next
        End With

        ' Slots are added row by row, left to right. With 338×513 they are (0,0), (338,0),
        ' (0,513), (338,513).
        iy = y
        For p = 1 To FP가열
            ix = x
            For q = 1 To FP나열

                ar페이지.Add(New Integer() {ix, iy})
                ix += iPageWidth
            Next

            iy += iPageHeight
        Next

        p현재행 = 0
        p총행수 = FPS.RowCount
        iStartSlot = p시작위치

        ' Each pass is one page: it records {first record, start slot}, then advances a record per
        ' slot. With 6 records and start slot 2, the pages are {0,2} and {2,0}; records 0–1 fill
        ' slots 2–3, and records 2–5 fill slots 0–3 on page 2.
        Do
            For p = iStartSlot To ar페이지.Count - 1
                If p = iStartSlot Then
                    ar페이지용.Add(New Integer() {iStartRecord, iStartSlot})
                End If

                iRecord += 1
                If iRecord > FPS.RowCount - 1 Then Exit Do

                iStartRecord += 1
            Next

            iStartSlot = 0
        Loop

        ' The stamp is read from the working directory only if the file exists. At 300 dpi,
        ' DrawImage(image, x, y) prints a 300-pixel-wide stamp one inch wide.
        If System.IO.File.Exists("stamp.bmp") Then
            bm_stamp = New Bitmap("stamp.bmp")
            bm_stamp.SetResolution(300, 300)
        End If

    End Sub

    Private Sub aDoc_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles aDoc.EndPrint
        If bm_stamp IsNot Nothing Then
            bm_stamp.Dispose()
            bm_stamp = Nothing
        End If
    End Sub

    Private Sub aDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles aDoc.PrintPage
        Dim iRectY As Integer
        Dim t = e.PageBounds


        iRectY = t.Y



        Page += 1
        ' Restores the first record and first slot that BeginPrint planned for this page.
        p현재행 = CInt(ar페이지용.Item(Page - 1)(0))
        p시작위치 = CInt(ar페이지용.Item(Page - 1)(1))
        t = e.PageBounds

        Dim ix_left As Integer
        Dim iy_top As Integer
        Dim irect_width As Integer
        Dim irect_height As Integer
        Dim rectPage As System.Drawing.Rectangle
        Dim rect3 As System.Drawing.Rectangle


        ' For example, font size 10 gives m_ColWidth 7.4, so slots start 14.8 plus cfgGPR_LEFT to
        ' the right of the page edge.
        ix_left = CInt((t.X + (m_ColWidth * 2) + cfgGPR_LEFT))
        iy_top = CInt(iRectY + (m_RowHeight * 0))
        irect_width = PaperWidth
        irect_height = P2(0) + P2(1)
        rectPage = New Rectangle(ix_left, iy_top, irect_width, P2(0))


        If TotalPage = 0 Then
            Page = 0
            e.HasMorePages = False
            Exit Sub
        End If


        Dim i As Integer
        Dim solid As Integer
        Dim solid2 As Integer


        For i = p시작위치 To ar페이지.Count - 1

            ' Pages outside PageStart..PageEnd are not drawn, but p현재행 still advances, so records
            ' stay aligned with pages.
            If Page >= PageStart And Page <= PageEnd Then

                solid = CInt(ar페이지.Item(i)(0))
                solid2 = CInt(ar페이지.Item(i)(1))

                rect3.X = ix_left + solid
                rect3.Y = iy_top + solid2

                rect3.Width = p1(0)
                rect3.Height = P2(0)

                ' The template is filled before drawing. The stamp goes at the slot's top-left,
                ' and the sheet is drawn over it with the transparent backgrounds set in F거래인쇄.
                F영수증이미지(p현재행)

                If bm_stamp IsNot Nothing Then
                    e.Graphics.DrawImage(bm_stamp, rect3.X, rect3.Y)
                End If

                Fp거래.OwnerPrintDraw(e.Graphics, rect3, 0, 1)
            End If


            p현재행 += 1
            ' After the last record, the page count is published to config.TotalPage and Page is
            ' reset, so the next run starts again from 1.
            If p현재행 >= p총행수 Then
                config.TotalPage = Page
                Page = 0
                e.HasMorePages = False
                Exit Sub

            End If

        Next

        p시작위치 = 0


        ' Stops once the page count reaches TotalPage or PageEnd, even if records remain.
        If Page >= TotalPage Or Page >= PageEnd Then
            Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If


    End Sub

    Private Sub F영수증출력視()

    End Sub

    Private Sub F영수증이미지(ByVal irow As Integer)
        Dim d추가금액 As Decimal
        Dim i As Integer
        Dim is빈줄 As Boolean
        Dim d금액 As Decimal
        Dim d단가 As Decimal
        Dim d수량 As Decimal
        Dim iLast As Integer
        Dim d잔액 As Decimal
        Dim d합계 As Decimal

        With Fp거래.Sheets(0)
            ' Clears the previous record's text only, so formatting and spans set earlier remain.
            .ClearRange(0, 0, .RowCount, .ColumnCount, True)
        End With

        With Fp거래.Sheets(0)
            .Cells(1, 5).Text = FPS.Cells(irow, f.pos("열1", True, True)).Text + "-" + util.STRZERO(util.drVAL(FPS.Cells(irow, f.pos("열2", True, True)).Text, True), 3)
            .Cells(5, 1).Text = FPS.Cells(irow, f.pos("열3", True, True)).Text
            .Cells(2, 2).Text = VatUtil.sv공급자대체("항목1", p지점이동공급자, "", False, 0)
            .Cells(4, 4).Text = "TEL " + VatUtil.sv공급자대체("항목2", p지점이동공급자, "", False, 0)
            .Cells(5, 4).Text = "FAX " + VatUtil.sv공급자대체("항목3", p지점이동공급자, "", False, 0)
            .Cells(6, 4).Text = VatUtil.sv공급자대체("항목4", p지점이동공급자, "", False, 0)
            .Cells(7, 4).Text = VatUtil.sv공급자대체("항목5", p지점이동공급자, "", False, 0)
            .Cells(3, 3).Text = VatUtil.sv공급자대체("항목6", p지점이동공급자, "", False, 0)
            .Cells(3, 1).Text = FPS.Cells(irow, f.pos("열4", True, True)).Text.TrimEnd()

            ' 합계 = 열5 + 열6 and 잔액 = 합계 + 열7 − 열8. For example, 100000 + 10000 = 110000, and 110000
            ' + 50000 − 30000 = 130000.
            d합계 = CDec(util.drVAL(FPS.Cells(irow, f.pos("열5", True, True)).Text, True) + util.drVAL(FPS.Cells(irow, f.pos("열6", True, True)).Text, True))
            d잔액 = CDec(CDbl(d합계) + util.drVAL(FPS.Cells(irow, f.pos("열7", True, True)).Text, True) - util.drVAL(FPS.Cells(irow, f.pos("열8", True, True)).Text, True))

            ' The balance rows 20–24 and row 6 are filled only when cfgFPJAN is 1; otherwise they
            ' stay blank.
            If cfgFPJAN = 1 Then
                .Cells(20, 2).Text = FPS.Cells(irow, f.pos("열9", True, True)).Text
                .Cells(21, 2).Text = util.TRG(d합계, xxPICGUM, "0")
                .Cells(22, 2).Text = FPS.Cells(irow, f.pos("열10", True, True)).Text
                .Cells(23, 2).Text = FPS.Cells(irow, f.pos("열11", True, True)).Text
                .Cells(24, 2).Text = util.TRG(d잔액, xxPICGUM, "0")
                .Cells(6, 1).Text = "항목7" + util.TRG(d잔액, xxPICGUM, "0").Trim()
            End If

            iLast = 10
            is빈줄 = False

            For i = 1 To iLast
                .Cells(i + 8, 1).Text = FPS.Cells(irow, f.pos("품목A" + util.PSTR(i), True, True)).Text

                If cfgGITEM_EXT = 0 Then
                    .Cells(i + 8, 2).Text = FPS.Cells(irow, f.pos("품목B" + util.PSTR(i), True, True)).Text
                    d수량 = CDec(util.drVAL(FPS.Cells(irow, f.pos("품목C" + util.PSTR(i), True, True)).Text, True))
                    d단가 = CDec(util.drVAL(FPS.Cells(irow, f.pos("품목D" + util.PSTR(i), True, True)).Text, True))
                    d금액 = CDec(util.drVAL(FPS.Cells(irow, f.pos("품목E" + util.PSTR(i), True, True)).Text, True))

                    ' Mode 1 leaves quantity and price blank. Mode 3 recomputes the unit price.
                    ' Mode 4 fills only column 5. Other modes copy 품목I and 품목J.
                    Select Case cfgDANGA_PR
                        Case 1

                        Case 3
                            If FPS.Cells(irow, f.pos("품목F" + util.PSTR(i), True, True)).Text <> "" Then
                                ' A zero quantity gives a unit price of 0 instead of dividing.
                                ' With 금액 50000 and 수량 4 the price is 12500; d추가금액 is never
                                ' assigned here, so it adds 0.
                                If d수량 = 0 Then
                                    d단가 = 0
                                Else
                                    d단가 = (d금액 + d추가금액) / d수량
                                End If

                                .Cells(i + 8, 4).Text = util.TRA(d단가, xxPICPR, "0", -1, -1)
                                .Cells(i + 8, 5).Text = FPS.Cells(irow, f.pos("품목G" + util.PSTR(i), True, True)).Text
                            End If

                        Case 4
                            .Cells(i + 8, 5).Text = FPS.Cells(irow, f.pos("품목H" + util.PSTR(i), True, True)).Text

                        Case Else
                            .Cells(i + 8, 4).Text = FPS.Cells(irow, f.pos("품목I" + util.PSTR(i), True, True)).Text
                            .Cells(i + 8, 5).Text = FPS.Cells(irow, f.pos("품목J" + util.PSTR(i), True, True)).Text
                    End Select
                Else
                    ' In extended mode the item text spans to the last column and no quantity or
                    ' price is written.
                    .Cells(i + 8, 1).ColumnSpan = .ColumnCount - 1
                End If

                ' Only the first fully blank line gets the marker: cfgFORROW_EMP when it is longer
                ' than one character, otherwise 항목8. is빈줄 stops later blank lines from getting it.
                If Not is빈줄 And (.Cells(i + 8, 1).Text + .Cells(i + 8, 2).Text + .Cells(i + 8, 4).Text + .Cells(i + 8, 5).Text).Trim() = "" Then
                    If cfgFORROW_EMP.Trim().Length <= 1 Then
                        .Cells(i + 8, 1).Text = "항목8"
                    Else
                        .Cells(i + 8, 1).Text = cfgFORROW_EMP
                    End If

                    is빈줄 = True
                End If
            Next

            .Cells(19, 2).Text = FPS.Cells(irow, f.pos("열12", True, True)).Text

            ' In mode 1 the quantity-side total in row 19 is left blank as well.
            If cfgDANGA_PR <> 1 Then
                .Cells(19, 4).Text = FPS.Cells(irow, f.pos("열13", True, True)).Text
            End If

            ' Setting 3 leaves row 25 empty, since ClearRange removed the template text.
            If cfgPRINT_PR <> 3 Then
                If Not is숫자화일있음 Then
                    m_TaxType = "항목9"
                Else
                    m_TaxType = FPS.Cells(irow, f.pos("열14", True, True)).Text
                End If

                .Cells(25, 1).Text = m_TaxType
            End If
        End With
    End Sub


End Class
