Imports FarPoint.Win

Partial Public Class frmSPR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each entry is a two-element Integer array {row, column} naming an entry cell that is shared
    ''' by both sheets. F별기본세팅 builds it, and F인쇄 hands the same list to the print document, so
    ''' F별기본세팅 must run before F인쇄 or the list is passed on as Nothing.
    ''' </summary>
    Private al입력위치 As Collections.ArrayList
    ''' <summary>
    ''' F인쇄 reads its RowCount as config.TotalPage and passes it as the first argument to ListSPR.
    ''' </summary>
    Private FpSh As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The three margins are copied unchanged to both the print document and the preview form in
    ''' F인쇄, so both work with the same values.
    ''' </summary>
    Private nOutMargV As Int32
    Private nOutMargH As Int32
    Private nOutMargB As Int32
    ''' <summary>
    ''' A new ListSPR replaces this on every F인쇄 call.
    ''' </summary>
    Private pd As ListSPR

    Private Sub frmSPR_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#Region "  F별기본세팅 "
    ''' <summary>
    ''' Both sheets get the same layout, fonts and entry cells. They differ only in the value at
    ''' (21,20), the default text colour (red or blue), and the organisation data, which only FpS매출
    ''' receives. The method also sets the print options that the preview in F인쇄 relies on.
    ''' </summary>
    Private Sub F별기본세팅()

        FpS매출.Cells(21, 20).Value = "sysmaster" '' maSTER ID
        FpS매입.Cells(21, 20).Value = "1" '' ID의 초기값 "1"

        FpS매출.Protect = True
        FpS매입.Protect = True

        ' Grid lines are removed on screen here and on paper through PrintInfo.ShowGrid below, so
        ' only the form's own drawn borders show.
        FpS매출.VerticalGridLine = New Spread.GridLine(Spread.GridLineType.None, Color.Empty)
        FpS매출.HorizontalGridLine = New Spread.GridLine(Spread.GridLineType.None, Color.Empty)
        FpS매입.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, Color.Empty)
        FpS매입.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None, Color.Empty)


        ' The first type turns text to vertical East Asian orientation for the six label cells set
        ' below. The second wraps text and is given to entry cells in rows 5 to 9.
        Dim itextCELLtype As New FarPoint.Win.Spread.CellType.TextCellType
        Dim itextCELLtype1 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim ifont As Font
        Dim ifont1 As Font
        Dim ifont2 As Font
        Dim ifont3 As Font
        Dim ifont4 As Font
        Dim ro As Int32
        Dim col As Int32
        Dim item As Int32

        itextCELLtype.TextOrientation = FarPoint.Win.TextOrientation.VerticalRightFarEastAsian
        itextCELLtype1.WordWrap = True
        ifont = New Font("문헌보관소", 10)
        ifont4 = New Font("돋움체", 8)

        FpS매출.Cells.Get(0, 0).Font = ifont4
        FpS매출.Cells.Get(5, 15).Font = ifont4
        FpS매출.Cells.Get(5, 31).Font = ifont4
        FpS매출.Cells.Get(21, 0).Font = ifont4
        FpS매출.Cells.Get(21, 20).Font = ifont4

        FpS매입.Cells.Get(0, 0).Font = ifont4
        FpS매입.Cells.Get(5, 15).Font = ifont4
        FpS매입.Cells.Get(5, 31).Font = ifont4
        FpS매입.Cells.Get(21, 0).Font = ifont4
        FpS매입.Cells.Get(21, 20).Font = ifont4

        ifont2 = New Font("궁서", 10, FontStyle.Bold)

        FpS매출.Cells.Get(1, 15).Font = ifont2
        FpS매출.Cells.Get(1, 16).Font = ifont2
        FpS매출.Cells.Get(1, 20).Font = ifont2
        FpS매출.Cells.Get(2, 16).Font = ifont2

        FpS매입.Cells.Get(1, 15).Font = ifont2
        FpS매입.Cells.Get(1, 16).Font = ifont2
        FpS매입.Cells.Get(1, 20).Font = ifont2
        FpS매입.Cells.Get(2, 16).Font = ifont2

        ' 129 is passed as the GDI character-set argument of the Font constructor.
        ifont1 = New Font("HY동녘B", 21.75, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
        FpS매출.Cells.Get(1, 0).Font = ifont1
        FpS매입.Cells.Get(1, 0).Font = ifont1

        ifont3 = New Font("굴림체", 12, FontStyle.Bold)

        ' Each range covers one row and twelve columns, 4 to 15 and 20 to 31, matching the twelve
        ' cells that the registration-number loop fills.
        FpS매출.Cells.Get(3, 4, 3, 15).Font = ifont3
        FpS매출.Cells.Get(3, 20, 3, 31).Font = ifont3

        FpS매입.Cells.Get(3, 4, 3, 15).Font = ifont3
        FpS매입.Cells.Get(3, 20, 3, 31).Font = ifont3

        FpS매출.SelectionPolicy = Spread.Model.SelectionPolicy.Single
        FpS매출.RowHeader.Visible = False
        FpS매출.ColumnHeader.Visible = False
        FpS매출.Cells.Item(3, 0).CellType = itextCELLtype
        FpS매출.Cells.Item(3, 16).CellType = itextCELLtype
        FpS매출.Cells.Item(5, 10).CellType = itextCELLtype
        FpS매출.Cells.Item(5, 26).CellType = itextCELLtype
        FpS매출.Cells.Item(9, 10).CellType = itextCELLtype
        FpS매출.Cells.Item(9, 26).CellType = itextCELLtype

        FpS매입.SelectionPolicy = Spread.Model.SelectionPolicy.Single
        FpS매입.RowHeader.Visible = False
        FpS매입.ColumnHeader.Visible = False
        FpS매입.Cells.Item(3, 0).CellType = itextCELLtype
        FpS매입.Cells.Item(3, 16).CellType = itextCELLtype
        FpS매입.Cells.Item(5, 10).CellType = itextCELLtype
        FpS매입.Cells.Item(5, 26).CellType = itextCELLtype
        FpS매입.Cells.Item(9, 10).CellType = itextCELLtype
        FpS매입.Cells.Item(9, 26).CellType = itextCELLtype

        ' The default style covers every cell without its own setting. The fonts and cell types
        ' set on single cells above still take precedence.
        FpS매출.DefaultStyle.CellType = New FarPoint.Win.Spread.CellType.TextCellType
        FpS매출.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpS매출.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        ' The red and blue default colours tell the two copies apart. Entry cells are switched to
        ' black further down.
        FpS매출.DefaultStyle.ForeColor = System.Drawing.Color.Red
        FpS매출.DefaultStyle.Font = ifont

        FpS매입.DefaultStyle.CellType = New FarPoint.Win.Spread.CellType.TextCellType
        FpS매입.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FpS매입.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center

        FpS매입.DefaultStyle.ForeColor = System.Drawing.Color.Blue
        FpS매입.DefaultStyle.Font = ifont

        ' Rows 15 to 18 in columns 2 and 8 are left-aligned, overriding the centred default.
        FpS매출.Cells.Get(15, 2, 18, 2).HorizontalAlignment = Spread.CellHorizontalAlignment.Left
        FpS매출.Cells.Get(15, 8, 18, 8).HorizontalAlignment = Spread.CellHorizontalAlignment.Left

        FpS매입.Cells.Get(15, 2, 18, 2).HorizontalAlignment = Spread.CellHorizontalAlignment.Left
        FpS매입.Cells.Get(15, 8, 18, 8).HorizontalAlignment = Spread.CellHorizontalAlignment.Left

        ' The list is rebuilt from scratch on each call, so calling this method again does not
        ' grow it.
        al입력위치 = New Collections.ArrayList
        al입력위치.Add(New Integer() {1, 26})   '' 접수번호    
        al입력위치.Add(New Integer() {1, 29})   '' 표시번호  

        For item = 26 To 31                      '' 주민번호 입력후 업데이트
            al입력위치.Add(New Integer() {2, item})
        Next item

        ' Each pass adds column item and column item+16, giving columns 4 to 15 and 20 to 31,
        ' which is 24 cells in all.
        For item = 4 To 15           '' 처방지시  
            al입력위치.Add(New Integer() {3, item})
            al입력위치.Add(New Integer() {3, item + 16})
        Next item

        al입력위치.Add(New Integer() {5, 20})   '' 환자명   
        al입력위치.Add(New Integer() {5, 27})   '' 성별   

        al입력위치.Add(New Integer() {7, 20})   '' 주민번호   

        al입력위치.Add(New Integer() {9, 20})   '' 의사명   
        al입력위치.Add(New Integer() {9, 27})   '' 진료과   

        al입력위치.Add(New Integer() {5, 4})    '' 주소

        al입력위치.Add(New Integer() {5, 11})   '' 접수일자-시간    
        al입력위치.Add(New Integer() {7, 4})    '' 전화번호   

        al입력위치.Add(New Integer() {9, 4})    '' 회사명  
        al입력위치.Add(New Integer() {9, 11})   '' 팩스번호   

        al입력위치.Add(New Integer() {12, 27})   '' 전화번호   

        ' Row 13, columns 0 to 26: 27 cells.
        For item = 0 To 26                       '' 진단명     
            al입력위치.Add(New Integer() {13, item})
        Next item

        ' Rows 15 to 18 with nine columns each add 36 cells.
        For item = 0 To 3                        '' 항목명  
            al입력위치.Add(New Integer() {15 + item, 0}) '' 약품명    
            al입력위치.Add(New Integer() {15 + item, 1}) '' 상세정보 
            al입력위치.Add(New Integer() {15 + item, 2}) '' 단위명 
            al입력위치.Add(New Integer() {15 + item, 8}) '' 횟수 
            al입력위치.Add(New Integer() {15 + item, 11}) '' 양 
            al입력위치.Add(New Integer() {15 + item, 14}) '' 용법
            al입력위치.Add(New Integer() {15 + item, 19}) '' 일수
            al입력위치.Add(New Integer() {15 + item, 25}) '' 총량 
            al입력위치.Add(New Integer() {15 + item, 30}) '' 용법코드 
        Next item

        al입력위치.Add(New Integer() {19, 29})   '' 약품비        

        ' 5 * item gives columns 0, 5, 10, 15 and 20 of row 20.
        For item = 0 To 4                       '' 검사정보
            al입력위치.Add(New Integer() {20, 5 * item})
        Next item

        ' The list holds 112 pairs: 2 + 6 + 24 + 12 single cells + 27 + 36 + 1 + 5. Order does not
        ' matter here, because every pair gets the same treatment.
        For item = 0 To al입력위치.Count - 1
            ' ArrayList returns Object, so indexing the element relies on late binding, which
            ' works only while Option Strict is off.
            ro = al입력위치.Item(item)(0)
            col = al입력위치.Item(item)(1)

            FpS매출.Cells.Item(ro, col).ForeColor = System.Drawing.Color.Black
            FpS매입.Cells.Item(ro, col).ForeColor = System.Drawing.Color.Black

            ' In rows 5 to 9, ten entry cells such as (5,4), (7,4) and (9,27) get the word-wrap
            ' type, so long text breaks across lines instead of being cut.
            If ro >= 5 And ro <= 9 Then
                FpS매출.Cells.Item(ro, col).CellType = itextCELLtype1
                FpS매입.Cells.Item(ro, col).CellType = itextCELLtype1
            Else
                Select Case ro
                    Case 3      '' 처방
                    Case 13     '' 진단
                    Case 15 To 18
                        If col <= 1 Then                                                    '' '' 번호 가지고 있다
                        End If
                    Case 19     '' 약품비
                    Case 20
                        If col = 0 Then                                           '' 검사정보 소견
                        End If
                End Select
            End If
        Next item

        ' Item 1 goes to column 4 and item 12 to column 15. Each call passes position item and
        ' length 1 to SUBS for a single cell.
        For item = 1 To 12                              '' 기관번호
            FpS매출.Cells.Item(3, item + 3).Text = SUBS(config.svCOMPNO, item, 1)
        Next item

        ' Only FpS매출 receives the organisation data. FpS매입's matching cells stay empty in this
        ' method.
        FpS매출.Cells.Item(5, 4).Text = config.svCOMPANY    '기관명
        FpS매출.Cells.Item(5, 11).Text = config.svCOMPMAN   '대표자  
        FpS매출.Cells.Item(7, 4).Text = config.svCOMPJUSO   '사업자주소    
        FpS매출.Cells.Item(9, 4).Text = config.svCOMPUP     '업태     
        FpS매출.Cells.Item(9, 11).Text = config.svCOMPJONG  ' 종목 

        ' Borders, grid and headers are left off so the page shows only the form. ShowColor keeps
        ' the red and blue copies coloured, and Preview with zoom 0.92 applies to both sheets
        ' alike.
        FpS매입.PrintInfo.ShowBorder = False
        FpS매입.PrintInfo.ShowColor = True
        FpS매입.PrintInfo.ShowColumnHeaders = False
        FpS매입.PrintInfo.ShowGrid = False
        FpS매입.PrintInfo.ShowRowHeaders = False
        FpS매입.PrintInfo.UseMax = False
        FpS매입.PrintInfo.Preview = True
        FpS매입.PrintInfo.ZoomFactor = 0.92

        FpS매출.PrintInfo.ShowBorder = False
        FpS매출.PrintInfo.ShowColor = True
        FpS매출.PrintInfo.ShowColumnHeaders = False
        FpS매출.PrintInfo.ShowGrid = False
        FpS매출.PrintInfo.ShowRowHeaders = False
        FpS매출.PrintInfo.UseMax = False
        FpS매출.PrintInfo.Preview = True
        FpS매출.PrintInfo.ZoomFactor = 0.92
    End Sub
#End Region

#Region "  F인쇄 "
    ''' <summary>
    ''' Page range 1 to 99999 and the total page count are written to the shared config. A new
    ''' ListSPR then receives the sheet, both spreads, the entry list and the margins before a modal
    ''' preview opens.
    ''' </summary>
    Public Sub F인쇄()
        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = FpSh.RowCount

        pd = New ListSPR(FpSh, Fp매출, Fp매입)
        pd.f = Me.f
        pd.al입력위치 = Me.al입력위치

        pd.nOutMargV = nOutMargV
        pd.nOutMargH = nOutMargH
        pd.nOutMargB = nOutMargB

        Dim DefaultPrinterName As String = cfgRead("REPORT", "", "").TrimEnd       '' 초기값이 NULL 이면 ""으로 반환, 

        Dim xf As New frmPREVIEW
        ' If F프린터체크 rejects the configured name, the printer name is left as ListSPR already had
        ' it.
        If F프린터체크(DefaultPrinterName) = True Then
            pd.PrinterSettings.PrinterName = DefaultPrinterName
        End If
        xf.PD = pd
        xf.isLandScape = False
        xf.autoCenter = False

        xf.nOutMargV = nOutMargV
        xf.nOutMargH = nOutMargH
        xf.nOutMargB = nOutMargB

        ' ShowDialog blocks, so F인쇄 returns only after the preview window is closed.
        xf.ShowDialog()
        xf.Dispose()
    End Sub
#End Region

End Class
