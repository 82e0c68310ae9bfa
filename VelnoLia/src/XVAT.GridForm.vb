Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' List of cell positions on the invoice sheet: each entry's (0) is a row and (1) a column;
    ''' fp화면구성 reads it, so it must be filled before that call.
    ''' </summary>
    Dim 시트셀목록 As New ArrayList

    ''' <summary>
    ''' Combo cell type for the correction-reason cell (10,25); fp화면구성 assigns it and then sets its
    ''' items, so it must already exist when that method runs.
    ''' </summary>
    Dim 수정사유콤보 As New FarPoint.Win.Spread.CellType.ComboBoxCellType


    ''' <summary>
    ''' Builds the invoice list grid from a layout string whose first two characters give the field
    ''' count and whose field indexes are two characters each at positions i*4-1, so field 1 is read
    ''' at 3 and field 2 at 7.
    ''' </summary>
    Private Sub FP_파일불러오기FORM()
        Dim takeData As Array = FreeFormUtil.F043_세금계산서등록화면()
        Dim ds As String
        ' A saved layout under this config key wins; the layout in takeData(0,0) is the default.
        ds = util.cfgRead("명세서배열갯수", takeData(0, 0), "")
        ' A count of 0, which Val also returns for non-numeric text, drops the saved layout and
        ' uses the default.
        If Val(util.SUBS(ds, 1, 2)) = 0 Then ds = takeData(0, 0)

        Dim 배열갯수 As Integer = Val(util.SUBS(ds, 1, 2))

        ' When CHK_FORM rejects the count against the highest row of takeData, nothing below runs,
        ' so the grid and f stay as they were.
        If FreeFormUtil.CHK_FORM(배열갯수, takeData.GetUpperBound(0), ds, "") = False Then Exit Sub

        f = New fp유틸(fp)

        '맨위 병합된  셀 fp백업용 첫번째 문자 오류나서 추가
        ReDim f.spFIELD(배열갯수, 4)
        ' Row 0 is reserved, so real fields occupy rows 1 to 배열갯수, matching the loop below.
        f.spFIELD(0, 0) = "백업" : f.spFIELD(0, 1) = "" : f.spFIELD(0, 2) = "" : f.spFIELD(0, 3) = ""

        Dim i As Integer
        Dim v As Integer
        For i = 1 To 배열갯수
            ' v picks the takeData row; for example an index of 05 copies row 5's columns 1, 4 and
            ' 2 into spFIELD columns 0, 1 and 3 and stores 4 in column 4.
            v = Val(util.SUBS(ds, i * 4 - 1, 2))
            f.spFIELD(i, 0) = takeData(v, 1)
            f.spFIELD(i, 1) = takeData(v, 4)

            Select Case f.spFIELD(i, 0)
                ' Only these three field names are marked "H" in column 2; other fields get no
                ' value set there.
                Case "전반", "세부", "서류"
                    f.spFIELD(i, 2) = "H"
            End Select

            f.spFIELD(i, 3) = takeData(v, 2)
            f.spFIELD(i, 4) = v - 1
        Next

        f.F항목변경값불러오기("청구서")
        ' Each pair holds an extra field name and a second value; only the first and third entries
        ' have a non-empty second value.
        f.spEXTEND = New String(,) { _
                        {"세금계산서(청구서)", "사용"}, {"매입매출구분", ""}, {"발행일자", "발적"}, {"청구분류", ""}, _
                        {"환자이름", ""}, {"주민등록번호", ""}, {"진료과", ""}, {"대표자명", ""}, _
                        {"작성일자", ""}, {"종이발행", ""}, {"수정사유", ""}, {"종사업장번호", ""}, _
                        {"공급받는자번호", ""}, {"공급받는자상호", ""}, {"공급받는자성명", ""}, {"공급받는자사업장주소", ""}, _
                        {"공급받는자업태", ""}, {"공급받는자종목", ""}, {"공급받는자이메일", ""}, {"계약서성명", ""}, _
                        {"계약서주소", ""}, {"작성일자", ""}, {"공급가액", ""}, {"세액", ""}, _
                        {"합계금액", ""}, {"현금", ""}, {"수표", ""}, {"어음", ""}, _
                        {"외상미수금", ""}, {"비고", ""}, {"비고1", ""}, {"비고2", ""}, _
                        {"비고3", ""}, {"비고4", ""}, {"비고5", ""}, {"비고6", ""}, _
                        {"영수(청구)구분", ""}, {"계산서종류", ""}, {"결제", ""}, {"승인", ""}, _
                        {"총부가세액 ", ""}, {"총공급가액", ""}, {"사업자번호", ""}, {"기관기호", ""}, _
                        {"거래구분", ""}, {"홈택스ID", ""}, {"계정과목", ""}, {"수취확인자납세자번호", ""}, _
                        {"수취확인자성명", ""}, {"수취확인일자", ""}, {"수취확인방법", ""}, {"수취확인시 공급받는자번호", ""}, _
                        {"계약서사업자번호", ""}, {"계약서법인같록번호", ""}, {"계약서상호", ""}, {"은행명", ""}, _
                        {"계좌번호", ""}, {"홍보계정", ""}, {"상업계정", ""}, {"비영리계정", ""}, _
                        {"영세율구분", ""}, {"종부세구분", ""}, {"수탁사업자등록번호", ""}, {"수탁시업자종사업장번호", ""}, _
                        {"수탁사업자상태", ""}, {"수탁사업자상호", ""}, {"수탁사업자성명", ""}, {"수탁사업자업태", ""}, _
                        {"수탁사업자종목", ""}, {"수탁사업자이메일", ""}, {"기지번호", ""}, {"외화금액", ""}, _
                        {"적용환율", ""}, {"선장성명", ""}, {"공급받는자적용", ""}, {"음식점명", ""}, _
                        {"대리인구분", ""}, {"대리인성명", ""}, {"대리인사업자번호", ""}, {"성연번화", ""}, _
                        {"수입계산서번호", ""}, {"수입계산서연번호", ""}, {"수입금액제외", ""}, {"총건수", ""}, _
                        {"사건번호", ""}, {"사번등록번호", ""}, {"주민사업자번호", ""}, {"합명회사", ""}}

        ' Columns are cleared first so that fp정의 rebuilds the grid from nothing rather than adding
        ' to old columns.
        fpS.ColumnCount = 0
        f.fp정의(True, True)
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Dim b As FarPoint.Win.Spread.CellType.CheckBoxCellType
        b = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        b.ThreeState = False
        b.TextTrue = "사용" : b.TextFalse = ""
        ' Column 0 becomes a two-state checkbox that shows "사용" when ticked and no text when not.
        fpS.Columns(0).CellType = b
        fpS.ColumnHeader.Cells(0, 0).Text = "사용"


        Dim nct As New FarPoint.Win.Spread.CellType.NumberCellType
        nct.DecimalPlaces = 0
        ' The 총건수 column shows whole numbers only, centred.
        fpS.Columns(f.pos("총건수", True, True)).CellType = nct
        fpS.Columns(f.pos("총건수", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center


        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        fpS.Rows.[Default].Resizable = False

        ' The checkbox column and the column after it stay visible during horizontal scrolling.
        fpS.FrozenColumnCount = 2

        ' Column 0 is skipped, so the checkbox stays editable while every other column is locked
        ' and sortable.
        For i = 1 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
            fpS.Columns(i).Locked = True
        Next

    End Sub
    ''' <summary>
    ''' Lays out the printed invoice sheet given by the parameters, not by the form's fields: the
    ''' sheet is protected and every cell is locked by default, then only cells listed in 시트셀목록 may
    ''' be unlocked; with명세서배열 also shades the unlocked ones.
    ''' </summary>
    Private Sub fp화면구성(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal fpS As FarPoint.Win.Spread.SheetView, Optional ByVal with명세서배열 As Boolean = False)
        fpS.Protect = True
        Dim head As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim saup As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()

        head.TextOrientation = CType(4, FarPoint.Win.TextOrientation)
        saup.WordWrap = True

        Dim k_font1 As Font = New Font("굴림체", 10)                            './공급자 담당자기본 크기(10)
        Dim k_font2 As Font = New Font("굴림체", 21.75, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))  '제목기본 크기
        Dim k_font3 As Font = New Font("굴림체", 12, FontStyle.Bold)          '공급자.(12) 에 쓰임


        fpS.Cells.Get(0, 0).Font = k_font2

        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.RowHeader.Visible = False
        fpS.ColumnHeader.Visible = False

        ' '와꾸 기본적으로 넣어준다.
        fpS.DefaultStyle.CellType = New FarPoint.Win.Spread.CellType.TextCellType()
        fpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        fpS.DefaultStyle.Font = k_font1
        ' With Protect set above, a cell accepts input only if it is unlocked later in this
        ' method.
        fpS.DefaultStyle.Locked = True

        '수정사유 콤보박스 설정
        fpS.Cells(10, 25).Locked = False
        fpS.Cells(10, 25).CellType = 수정사유콤보
        수정사유콤보.Items = config.x전자계산서_수정사유
        수정사유콤보.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ' Not editable, so the cell only takes values from the list; typing one character jumps to
        ' a matching item, and up to ten items show at once.
        수정사유콤보.Editable = False
        수정사유콤보.MaxDrop = 10
        fpS.Cells(11, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

        Dim vVar色 As Color = Color.FromArgb(Convert.ToInt16("230", 10), Convert.ToInt16("224", 10), Convert.ToInt16("236", 10))


        Dim i1 As Integer
        ' Bless decides whether a listed cell is unlocked: in rows 2 to 5, columns 20 and up plus
        ' (2,11); in row 10, columns above 17, such as (10,25); in row 18, every column but 0; no
        ' cell in row 17; any column in any other row.
        For i1 = 0 To 시트셀목록.Count - 1
            Dim Bless As Boolean = False
            Dim row As Integer = 시트셀목록(i1)(0)
            Dim col As Integer = 시트셀목록(i1)(1)

            ' Every listed cell gets black text, whether or not it ends up unlocked.
            fpS.Cells(row, col).ForeColor = Color.Black
            Select Case row
                Case 2 To 5
                    ' Cells in rows 2 to 5 wrap text even when they stay locked.
                    fpS.Cells(row, col).CellType = saup
                    If col >= 20 Then
                        Bless = True
                    ElseIf row = 2 And col = 11 Then
                        Bless = True
                    End If

                Case 10
                    If col <= 17 Then
                        '작성일자, 년도 4자리, 월, 두자리, 일 두자리
                        '공급가, 세액, 합계금액
                    ElseIf col = 0 Then
                        ' 영수,청구 
                    Else
                        Bless = True
                    End If
                Case 17
                Case 18
                    If col = 0 Then
                        '계산서 종류 ,그냥 연필
                    Else
                        Bless = True
                    End If
                Case Else
                    Bless = True
            End Select


            If Bless = True Then
                fpS.Cells(row, col).Locked = False
                ' Shading is applied only to cells this loop unlocks, and only when with명세서배열 is
                ' True.
                If with명세서배열 = True Then fpS.Cells(row, col).BackColor = vVar色
            End If
        Next

        '전자세금계산서 -----

        fp.SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, Cursors.No)
        ' Together with the LockedCell setting above, the pointer shows No over locked cells and
        ' an I-beam over other cells.
        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.IBeam)
    End Sub
End Class
