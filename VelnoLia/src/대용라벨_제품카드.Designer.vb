<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class 대용라벨_제품카드
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents myFp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFps As FarPoint.Win.Spread.SheetView

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    'Code Editor를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim FpSpreadAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim EmptyBorder1 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(대용라벨_제품카드))
        Dim FpSpreadAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim EmptyBorder2 As FarPoint.Win.EmptyBorder = New FarPoint.Win.EmptyBorder
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim ComplexBorder13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.myFp = New FarPoint.Win.Spread.FpSpread
        Me.myFps = New FarPoint.Win.Spread.SheetView
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt제목복귀 = New System.Windows.Forms.Button
        Me.ck제목수정 = New System.Windows.Forms.CheckBox
        Me.cb품목구분 = New System.Windows.Forms.ComboBox
        Me.cb용도 = New System.Windows.Forms.ComboBox
        Me.cb대분류 = New System.Windows.Forms.ComboBox
        Me.dt등록일 = New System.Windows.Forms.DateTimePicker
        Me.bt중복검사 = New System.Windows.Forms.Button
        Me.ck작업지시서 = New System.Windows.Forms.CheckBox
        Me.myFp을 = New FarPoint.Win.Spread.FpSpread
        Me.myFpS을 = New FarPoint.Win.Spread.SheetView
        Me.bt제조처리 = New System.Windows.Forms.Button
        Me.tb여백주기 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt메일 = New System.Windows.Forms.Button
        Me.ck사진인쇄 = New System.Windows.Forms.CheckBox
        Me.ck메모인쇄 = New System.Windows.Forms.CheckBox
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFp을, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myFpS을, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'myFp
        '
        Me.myFp.AccessibleDescription = "fp품목단가, Sheet1, Row 0, Column 0, Note 가"
        Me.myFp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myFp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myFp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myFp.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.myFp.Location = New System.Drawing.Point(0, 0)
        Me.myFp.Name = "myFp"
        Me.myFp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myFp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFps})
        Me.myFp.Size = New System.Drawing.Size(752, 656)
        Me.myFp.TabIndex = 103
        FpSpreadAppearance1.BackColor = System.Drawing.SystemColors.Info
        FpSpreadAppearance1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        FpSpreadAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myFp.TextTipAppearance = FpSpreadAppearance1
        Me.myFp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'myFps
        '
        Me.myFps.Reset()
        Me.myFps.SheetName = "Sheet1"
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '간격을 일정하게 유지하도록 초기 행 및 열 설정
        Me.myFps.ColumnCount = 11
        Me.myFps.RowCount = 27
        '성능을 개선하려면 다음을 사용
        Me.myFps.AutoCalculation = False
        Me.myFps.AutoUpdateNotes = True
        Me.myFps.Cells.Get(0, 0).Border = ComplexBorder1
        Me.myFps.Cells.Get(0, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(0, 0).Value = "입고일자 및 번호"
        Me.myFps.Cells.Get(0, 2).ColumnSpan = 9
        Me.myFps.Cells.Get(1, 0).Border = EmptyBorder1
        Me.myFps.Cells.Get(1, 0).ColumnSpan = 11
        Me.myFps.Cells.Get(1, 0).Font = New System.Drawing.Font("돋움", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(1, 0).Value = "안내장 제품카드"
        Me.myFps.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.Cells.Get(2, 0).ColumnSpan = 11
        Me.myFps.Cells.Get(2, 0).Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(2, 0).Value = "회사정보 등등"
        Me.myFps.Cells.Get(3, 0).ColumnSpan = 11
        Me.myFps.Cells.Get(3, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(3, 0).Value = "전화 팩스번호"
        Me.myFps.Cells.Get(4, 0).Border = ComplexBorder2
        Me.myFps.Cells.Get(4, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(4, 0).Value = "입고일자"
        Me.myFps.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.Cells.Get(4, 1).Border = ComplexBorder3
        Me.myFps.Cells.Get(4, 2).Border = ComplexBorder4
        Me.myFps.Cells.Get(4, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(4, 2).Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold)
        Me.myFps.Cells.Get(4, 2).Value = "123-123456"
        Me.myFps.Cells.Get(4, 3).Border = ComplexBorder5
        Me.myFps.Cells.Get(4, 4).Border = ComplexBorder6
        Me.myFps.Cells.Get(4, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.myFps.Cells.Get(4, 5).Border = ComplexBorder7
        Me.myFps.Cells.Get(4, 5).ColumnSpan = 6
        Me.myFps.Cells.Get(4, 5).Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(4, 5).Value = "변경상자에 기재할 차종"
        Me.myFps.Cells.Get(5, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(5, 0).Value = "대분류 : "
        Me.myFps.Cells.Get(5, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(5, 2).Value = "WIPER"
        Me.myFps.Cells.Get(5, 5).ColumnSpan = 6
        Me.myFps.Cells.Get(5, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(5, 5).Value = "창비 매탄 640"
        Me.myFps.Cells.Get(6, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(6, 0).Value = "품명 : "
        Me.myFps.Cells.Get(6, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(6, 2).Value = "H-12    NEW"
        Me.myFps.Cells.Get(6, 5).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.Cells.Get(6, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(6, 5).Value = "치수"
        Me.myFps.Cells.Get(6, 6).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.Cells.Get(6, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(6, 6).Value = "접수코드"
        Me.myFps.Cells.Get(6, 7).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.Cells.Get(6, 7).Value = "        품명(VW)"
        Me.myFps.Cells.Get(6, 8).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.Cells.Get(6, 8).Value = "               부재번호"
        Me.myFps.Cells.Get(6, 9).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.Cells.Get(6, 10).BackColor = System.Drawing.Color.Gainsboro
        Me.myFps.Cells.Get(7, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(7, 0).Value = "규격 : "
        Me.myFps.Cells.Get(7, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(7, 2).Value = "관리자까지"
        Me.myFps.Cells.Get(7, 5).Value = "특채    대체      품변 "
        Me.myFps.Cells.Get(8, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(8, 0).Value = "부착부품 종류"
        Me.myFps.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(8, 2).Value = "소비자가"
        Me.myFps.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(8, 3).Value = "추가금액"
        Me.myFps.Cells.Get(8, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(8, 4).Value = "총시판가격"
        Me.myFps.Cells.Get(9, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(9, 0).Value = "고    객    명"
        Me.myFps.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(9, 2).Value = "해당사항없음"
        Me.myFps.Cells.Get(9, 3).ColumnSpan = 2
        Me.myFps.Cells.Get(9, 3).Value = "노랑   파랑   빨강"
        Me.myFps.Cells.Get(9, 4).Value = "양면효과"
        Me.myFps.Cells.Get(10, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(10, 0).Value = "납            기"
        Me.myFps.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(10, 2).Value = "해당사항없음"
        Me.myFps.Cells.Get(10, 3).ColumnSpan = 2
        Me.myFps.Cells.Get(10, 3).Value = "노랑   파랑   빨강"
        Me.myFps.Cells.Get(10, 4).Value = "양면효과"
        TextCellType1.TextOrientation = CType(4, FarPoint.Win.TextOrientation)
        Me.myFps.Cells.Get(11, 0).CellType = TextCellType1
        Me.myFps.Cells.Get(11, 0).RowSpan = 4
        Me.myFps.Cells.Get(11, 0).Value = "가      격"
        Me.myFps.Cells.Get(11, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(11, 1).Value = "출 고 1가"
        Me.myFps.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(11, 2).Value = "출 고 2가"
        Me.myFps.Cells.Get(11, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(11, 3).Value = "소매점 할인가"
        Me.myFps.Cells.Get(11, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(11, 4).Value = "출 고 할인가"
        Me.myFps.Cells.Get(12, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(12, 1).Value = "          원"
        Me.myFps.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(12, 2).Value = "총판가격"
        Me.myFps.Cells.Get(12, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(12, 3).Value = "공장도"
        Me.myFps.Cells.Get(12, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(12, 4).Value = "소매점가"
        Me.myFps.Cells.Get(13, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(13, 1).Value = "10EA이상"
        Me.myFps.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(13, 2).Value = "30EA이상"
        Me.myFps.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(13, 3).Value = "50EA이상"
        Me.myFps.Cells.Get(13, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(13, 4).Value = "100EA이상"
        Me.myFps.Cells.Get(14, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(14, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(14, 1).Value = "          원"
        Me.myFps.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(14, 2).Value = "          원"
        Me.myFps.Cells.Get(14, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(14, 3).Value = "          원"
        Me.myFps.Cells.Get(14, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(14, 4).Value = "          원"
        Me.myFps.Cells.Get(15, 0).Value = "생     산"
        Me.myFps.Cells.Get(15, 1).Value = "생 산 공 장"
        Me.myFps.Cells.Get(15, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(15, 2).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(15, 2).Value = "KR)(주)zaltarex "
        Me.myFps.Cells.Get(16, 0).Value = "관     리"
        Me.myFps.Cells.Get(16, 1).Value = "관 리 공 장"
        Me.myFps.Cells.Get(16, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(16, 2).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(16, 2).Value = "lanleno(주)"
        Me.myFps.Cells.Get(17, 0).Value = "정     보"
        Me.myFps.Cells.Get(17, 1).Value = "전화번호"
        Me.myFps.Cells.Get(17, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(17, 2).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(17, 2).Value = "0000-0000~1"
        Me.myFps.Cells.Get(18, 0).RowSpan = 3
        Me.myFps.Cells.Get(18, 0).Value = "담당 영업소 및 팔당영업소"
        Me.myFps.Cells.Get(18, 1).RowSpan = 3
        Me.myFps.Cells.Get(18, 1).Value = "(    )"
        Me.myFps.Cells.Get(18, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(18, 2).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.Cells.Get(18, 2).Value = "0000-0002"
        Me.myFps.Cells.Get(19, 0).Value = "거래은행"
        Me.myFps.Cells.Get(19, 1).Value = "계 좌 번 호"
        Me.myFps.Cells.Get(19, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(19, 2).Font = New System.Drawing.Font("돋움", 9.75!)
        Me.myFps.Cells.Get(19, 2).Value = "신한은행"
        Me.myFps.Cells.Get(20, 0).Value = "상         호"
        Me.myFps.Cells.Get(20, 1).Value = "계 좌 번 호"
        Me.myFps.Cells.Get(20, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(20, 2).Font = New System.Drawing.Font("돋움", 9.75!)
        Me.myFps.Cells.Get(20, 2).Value = "lanleno(주)"
        Me.myFps.Cells.Get(21, 0).Value = "대          표"
        Me.myFps.Cells.Get(21, 1).Value = "재 질"
        Me.myFps.Cells.Get(21, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(21, 2).Font = New System.Drawing.Font("돋움", 9.75!)
        Me.myFps.Cells.Get(21, 2).Value = "고무"
        Me.myFps.Cells.Get(22, 0).Value = "사 업 자"
        Me.myFps.Cells.Get(22, 1).Value = "창    원"
        Me.myFps.Cells.Get(22, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(22, 2).Font = New System.Drawing.Font("돋움", 9.75!)
        Me.myFps.Cells.Get(22, 2).Value = "KR)(주)zaltarex "
        Me.myFps.Cells.Get(22, 5).Value = "찍는 위치의 계절에 따라 다를수 있음"
        Me.myFps.Cells.Get(23, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(23, 0).Value = "사업자번호"
        Me.myFps.Cells.Get(23, 1).Value = "사업자등록번호"
        Me.myFps.Cells.Get(23, 2).Value = "상.중"
        Me.myFps.Cells.Get(23, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(23, 3).Value = "4"
        Me.myFps.Cells.Get(24, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(24, 0).Value = "아래치수"
        Me.myFps.Cells.Get(24, 1).Value = "등 록 일 자"
        Me.myFps.Cells.Get(24, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Cells.Get(24, 2).Value = "2009년 6월     일"
        Me.myFps.Cells.Get(24, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.Cells.Get(24, 3).Value = "121mm"
        Me.myFps.Cells.Get(25, 0).ColumnSpan = 2
        Me.myFps.Cells.Get(25, 0).Value = "비       고"
        Me.myFps.Cells.Get(25, 2).ColumnSpan = 3
        Me.myFps.Cells.Get(26, 0).ColumnSpan = 11
        Me.myFps.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.myFps.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.ColumnHeader.Columns.Default.Resizable = True
        Me.myFps.Columns.Default.Resizable = True
        Me.myFps.Columns.Get(0).CellType = TextCellType2
        Me.myFps.Columns.Get(0).Width = 22.0!
        Me.myFps.Columns.Get(1).CellType = TextCellType3
        Me.myFps.Columns.Get(1).Width = 80.0!
        Me.myFps.Columns.Get(2).CellType = TextCellType4
        Me.myFps.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(2).Width = 80.0!
        Me.myFps.Columns.Get(3).CellType = TextCellType5
        Me.myFps.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(3).Width = 80.0!
        Me.myFps.Columns.Get(4).CellType = TextCellType6
        Me.myFps.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(4).Width = 80.0!
        Me.myFps.Columns.Get(5).CellType = TextCellType7
        Me.myFps.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFps.Columns.Get(5).Width = 25.0!
        Me.myFps.Columns.Get(6).CellType = TextCellType8
        Me.myFps.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFps.Columns.Get(6).Width = 55.0!
        Me.myFps.Columns.Get(7).Width = 152.0!
        Me.myFps.Columns.Get(8).Width = 105.0!
        Me.myFps.Columns.Get(9).Width = 46.0!
        Me.myFps.Columns.Get(10).Width = 105.0!
        Me.myFps.DefaultStyle.CellType = TextCellType9
        Me.myFps.DefaultStyle.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFps.DefaultStyle.Locked = False
        Me.myFps.DefaultStyle.Parent = "NumberCellType"
        Me.myFps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFps.PrintInfo.UseMax = False
        Me.myFps.RowHeader.Columns.Default.Resizable = False
        Me.myFps.RowHeader.Rows.Default.Resizable = True
        Me.myFps.Rows.Default.Resizable = True
        Me.myFps.Rows.Get(1).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(1).Height = 45.0!
        Me.myFps.Rows.Get(2).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(4).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(4).Height = 22.0!
        Me.myFps.Rows.Get(5).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(5).Height = 18.0!
        Me.myFps.Rows.Get(6).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(7).BackColor = System.Drawing.Color.White
        Me.myFps.Rows.Get(25).Height = 48.0!
        Me.myFps.Rows.Get(26).Height = 250.0!
        Me.myFps.StartingColumnNumber = 0
        Me.myFps.StartingRowNumber = 0
        Me.myFps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(760, 8)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(80, 40)
        Me.bt저장.TabIndex = 104
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저장"
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(760, 146)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(80, 40)
        Me.bt취소.TabIndex = 114
        Me.bt취소.Text = "취소"
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(760, 54)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(80, 40)
        Me.bt인쇄.TabIndex = 113
        Me.bt인쇄.Text = "인쇄"
        '
        'bt제목복귀
        '
        Me.bt제목복귀.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt제목복귀.Location = New System.Drawing.Point(760, 555)
        Me.bt제목복귀.Name = "bt제목복귀"
        Me.bt제목복귀.Size = New System.Drawing.Size(80, 40)
        Me.bt제목복귀.TabIndex = 115
        Me.bt제목복귀.TabStop = False
        Me.bt제목복귀.Text = "제목복귀"
        '
        'ck제목수정
        '
        Me.ck제목수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck제목수정.AutoSize = True
        Me.ck제목수정.Location = New System.Drawing.Point(760, 533)
        Me.ck제목수정.Name = "ck제목수정"
        Me.ck제목수정.Size = New System.Drawing.Size(72, 16)
        Me.ck제목수정.TabIndex = 117
        Me.ck제목수정.Text = "제목수정"
        Me.ck제목수정.Visible = False
        '
        'cb품목구분
        '
        Me.cb품목구분.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb품목구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목구분.Location = New System.Drawing.Point(760, 270)
        Me.cb품목구분.Name = "cb품목구분"
        Me.cb품목구분.Size = New System.Drawing.Size(80, 20)
        Me.cb품목구분.TabIndex = 119
        '
        'cb용도
        '
        Me.cb용도.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb용도.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb용도.ItemHeight = 12
        Me.cb용도.Location = New System.Drawing.Point(760, 244)
        Me.cb용도.Name = "cb용도"
        Me.cb용도.Size = New System.Drawing.Size(80, 20)
        Me.cb용도.TabIndex = 118
        '
        'cb대분류
        '
        Me.cb대분류.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb대분류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb대분류.ItemHeight = 12
        Me.cb대분류.Location = New System.Drawing.Point(760, 218)
        Me.cb대분류.Name = "cb대분류"
        Me.cb대분류.Size = New System.Drawing.Size(80, 20)
        Me.cb대분류.TabIndex = 116
        '
        'dt등록일
        '
        Me.dt등록일.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt등록일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt등록일.Location = New System.Drawing.Point(760, 296)
        Me.dt등록일.Name = "dt등록일"
        Me.dt등록일.Size = New System.Drawing.Size(80, 21)
        Me.dt등록일.TabIndex = 120
        '
        'bt중복검사
        '
        Me.bt중복검사.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt중복검사.Location = New System.Drawing.Point(760, 441)
        Me.bt중복검사.Name = "bt중복검사"
        Me.bt중복검사.Size = New System.Drawing.Size(80, 40)
        Me.bt중복검사.TabIndex = 121
        Me.bt중복검사.TabStop = False
        Me.bt중복검사.Text = "등록"
        '
        'ck작업지시서
        '
        Me.ck작업지시서.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck작업지시서.AutoSize = True
        Me.ck작업지시서.Checked = True
        Me.ck작업지시서.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck작업지시서.Location = New System.Drawing.Point(760, 339)
        Me.ck작업지시서.Name = "ck작업지시서"
        Me.ck작업지시서.Size = New System.Drawing.Size(84, 16)
        Me.ck작업지시서.TabIndex = 122
        Me.ck작업지시서.Text = "작업지시서"
        '
        'myFp을
        '
        Me.myFp을.AccessibleDescription = "fp품목단가, Sheet1, Row 0, Column 0, Note 가"
        Me.myFp을.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myFp을.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myFp을.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myFp을.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFp을.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.myFp을.Location = New System.Drawing.Point(376, 360)
        Me.myFp을.Name = "myFp을"
        Me.myFp을.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myFp을.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myFpS을})
        Me.myFp을.Size = New System.Drawing.Size(336, 104)
        Me.myFp을.TabIndex = 123
        FpSpreadAppearance2.BackColor = System.Drawing.SystemColors.Info
        FpSpreadAppearance2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        FpSpreadAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myFp을.TextTipAppearance = FpSpreadAppearance2
        Me.myFp을.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.myFp을.Visible = False
        '
        'myFpS을
        '
        Me.myFpS을.Reset()
        Me.myFpS을.SheetName = "Sheet1"
        Me.myFpS을.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '간격을 일정하게 유지하도록 초기 행 및 열 설정
        Me.myFpS을.ColumnCount = 11
        Me.myFpS을.RowCount = 48
        '성능을 개선하려면 다음을 사용
        Me.myFpS을.AutoCalculation = False
        Me.myFpS을.AutoUpdateNotes = True
        Me.myFpS을.Cells.Get(0, 0).Border = ComplexBorder8
        Me.myFpS을.Cells.Get(0, 0).ColumnSpan = 11
        Me.myFpS을.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.Cells.Get(1, 0).Border = EmptyBorder2
        Me.myFpS을.Cells.Get(1, 0).ColumnSpan = 11
        Me.myFpS을.Cells.Get(1, 0).Font = New System.Drawing.Font("돋움", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFpS을.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.Cells.Get(1, 0).Value = "안내장 제품카드"
        Me.myFpS을.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.Cells.Get(2, 0).Border = ComplexBorder9
        Me.myFpS을.Cells.Get(2, 0).ColumnSpan = 2
        Me.myFpS을.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.Cells.Get(2, 0).Value = "입고일자 및 번호"
        Me.myFpS을.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.Cells.Get(2, 1).Border = ComplexBorder10
        Me.myFpS을.Cells.Get(2, 2).Border = ComplexBorder11
        Me.myFpS을.Cells.Get(2, 2).ColumnSpan = 3
        Me.myFpS을.Cells.Get(2, 2).Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold)
        Me.myFpS을.Cells.Get(2, 2).Value = "123-123456"
        Me.myFpS을.Cells.Get(2, 3).Border = ComplexBorder12
        Me.myFpS을.Cells.Get(2, 4).Border = ComplexBorder13
        Me.myFpS을.Cells.Get(2, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.myFpS을.Cells.Get(2, 5).ColumnSpan = 6
        Me.myFpS을.Cells.Get(2, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.Cells.Get(2, 5).Value = "변경상자에 기재할 차종"
        Me.myFpS을.Cells.Get(3, 0).ColumnSpan = 2
        Me.myFpS을.Cells.Get(3, 0).Value = "대분류 : "
        Me.myFpS을.Cells.Get(3, 2).ColumnSpan = 3
        Me.myFpS을.Cells.Get(3, 5).BackColor = System.Drawing.Color.Gainsboro
        Me.myFpS을.Cells.Get(3, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.Cells.Get(3, 5).Value = "치수"
        Me.myFpS을.Cells.Get(3, 6).BackColor = System.Drawing.Color.Gainsboro
        Me.myFpS을.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.Cells.Get(3, 6).Value = "접수코드"
        Me.myFpS을.Cells.Get(3, 7).BackColor = System.Drawing.Color.Gainsboro
        Me.myFpS을.Cells.Get(3, 7).Value = "        품명(VW)"
        Me.myFpS을.Cells.Get(3, 8).BackColor = System.Drawing.Color.Gainsboro
        Me.myFpS을.Cells.Get(3, 8).Value = "               부재번호"
        Me.myFpS을.Cells.Get(3, 9).BackColor = System.Drawing.Color.Gainsboro
        Me.myFpS을.Cells.Get(3, 10).BackColor = System.Drawing.Color.Gainsboro
        Me.myFpS을.Cells.Get(4, 0).ColumnSpan = 2
        Me.myFpS을.Cells.Get(4, 0).Value = "품명 : "
        Me.myFpS을.Cells.Get(4, 2).ColumnSpan = 3
        Me.myFpS을.Cells.Get(4, 5).Value = "치수"
        Me.myFpS을.Cells.Get(5, 0).ColumnSpan = 2
        Me.myFpS을.Cells.Get(5, 0).Value = "규격 : "
        Me.myFpS을.Cells.Get(5, 2).ColumnSpan = 3
        Me.myFpS을.Cells.Get(14, 5).Value = "치수"
        Me.myFpS을.Cells.Get(24, 5).Value = "치수"
        Me.myFpS을.Cells.Get(34, 5).Value = "치수"
        Me.myFpS을.Cells.Get(44, 5).Value = "치수"
        Me.myFpS을.Cells.Get(47, 5).Value = "치수"
        Me.myFpS을.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.myFpS을.ColumnHeader.Cells.Get(0, 0).Value = "번호"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 1).Value = "품     명"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 2).Value = "소비자가"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 3).Value = "입  고  가"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 4).Value = "계"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 5).Value = "비고"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.ColumnHeader.Cells.Get(0, 6).Value = "모델코드"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.ColumnHeader.Cells.Get(0, 7).Value = "품       명       (VW       )"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.ColumnHeader.Cells.Get(0, 8).Value = "부        재        번        호        (                                  )"
        Me.myFpS을.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.ColumnHeader.Columns.Default.Resizable = True
        Me.myFpS을.Columns.Default.Resizable = True
        Me.myFpS을.Columns.Get(0).CellType = TextCellType10
        Me.myFpS을.Columns.Get(0).Width = 22.0!
        Me.myFpS을.Columns.Get(1).CellType = TextCellType11
        Me.myFpS을.Columns.Get(1).Width = 80.0!
        Me.myFpS을.Columns.Get(2).CellType = TextCellType12
        Me.myFpS을.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFpS을.Columns.Get(2).Width = 80.0!
        Me.myFpS을.Columns.Get(3).CellType = TextCellType13
        Me.myFpS을.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFpS을.Columns.Get(3).Width = 80.0!
        Me.myFpS을.Columns.Get(4).CellType = TextCellType14
        Me.myFpS을.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFpS을.Columns.Get(4).Width = 16.0!
        Me.myFpS을.Columns.Get(5).CellType = TextCellType15
        Me.myFpS을.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myFpS을.Columns.Get(5).Label = "비고"
        Me.myFpS을.Columns.Get(5).Width = 25.0!
        Me.myFpS을.Columns.Get(6).CellType = TextCellType16
        Me.myFpS을.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.myFpS을.Columns.Get(6).Label = "모델코드"
        Me.myFpS을.Columns.Get(6).Width = 55.0!
        Me.myFpS을.Columns.Get(7).Label = "품       명       (VW       )"
        Me.myFpS을.Columns.Get(7).Width = 152.0!
        Me.myFpS을.Columns.Get(8).Label = "부        재        번        호        (                                  )"
        Me.myFpS을.Columns.Get(8).Width = 105.0!
        Me.myFpS을.Columns.Get(9).Width = 34.0!
        Me.myFpS을.Columns.Get(10).Width = 61.0!
        Me.myFpS을.DefaultStyle.CellType = TextCellType17
        Me.myFpS을.DefaultStyle.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myFpS을.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myFpS을.DefaultStyle.Locked = False
        Me.myFpS을.DefaultStyle.Parent = "NumberCellType"
        Me.myFpS을.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myFpS을.PrintInfo.UseMax = False
        Me.myFpS을.RowHeader.Columns.Default.Resizable = False
        Me.myFpS을.RowHeader.Rows.Default.Resizable = True
        Me.myFpS을.Rows.Default.Resizable = True
        Me.myFpS을.Rows.Get(1).BackColor = System.Drawing.Color.White
        Me.myFpS을.Rows.Get(1).Height = 45.0!
        Me.myFpS을.Rows.Get(2).BackColor = System.Drawing.Color.White
        Me.myFpS을.Rows.Get(2).Height = 22.0!
        Me.myFpS을.Rows.Get(3).BackColor = System.Drawing.Color.White
        Me.myFpS을.Rows.Get(3).Height = 18.0!
        Me.myFpS을.Rows.Get(4).BackColor = System.Drawing.Color.White
        Me.myFpS을.Rows.Get(5).BackColor = System.Drawing.Color.White
        Me.myFpS을.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt제조처리
        '
        Me.bt제조처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt제조처리.Location = New System.Drawing.Point(760, 393)
        Me.bt제조처리.Name = "bt제조처리"
        Me.bt제조처리.Size = New System.Drawing.Size(80, 40)
        Me.bt제조처리.TabIndex = 124
        Me.bt제조처리.TabStop = False
        Me.bt제조처리.Text = "제조처리"
        '
        'tb여백주기
        '
        Me.tb여백주기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb여백주기.Location = New System.Drawing.Point(800, 361)
        Me.tb여백주기.Name = "tb여백주기"
        Me.tb여백주기.Size = New System.Drawing.Size(40, 21)
        Me.tb여백주기.TabIndex = 125
        Me.tb여백주기.Text = "300"
        Me.tb여백주기.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(762, 365)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "간격"
        '
        'bt메일
        '
        Me.bt메일.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메일.BackColor = System.Drawing.Color.Transparent
        Me.bt메일.Image = CType(resources.GetObject("bt메일.Image"), System.Drawing.Image)
        Me.bt메일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메일.Location = New System.Drawing.Point(760, 100)
        Me.bt메일.Name = "bt메일"
        Me.bt메일.Size = New System.Drawing.Size(80, 40)
        Me.bt메일.TabIndex = 164
        Me.bt메일.Text = "메일"
        Me.bt메일.UseVisualStyleBackColor = False
        '
        'ck사진인쇄
        '
        Me.ck사진인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck사진인쇄.AutoSize = True
        Me.ck사진인쇄.Location = New System.Drawing.Point(760, 511)
        Me.ck사진인쇄.Name = "ck사진인쇄"
        Me.ck사진인쇄.Size = New System.Drawing.Size(72, 16)
        Me.ck사진인쇄.TabIndex = 165
        Me.ck사진인쇄.Text = "사진인쇄"
        '
        'ck메모인쇄
        '
        Me.ck메모인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck메모인쇄.AutoSize = True
        Me.ck메모인쇄.Location = New System.Drawing.Point(760, 489)
        Me.ck메모인쇄.Name = "ck메모인쇄"
        Me.ck메모인쇄.Size = New System.Drawing.Size(72, 16)
        Me.ck메모인쇄.TabIndex = 166
        Me.ck메모인쇄.Text = "메모인쇄"
        '
        '대용라벨_제품카드
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(848, 606)
        Me.Controls.Add(Me.ck메모인쇄)
        Me.Controls.Add(Me.ck사진인쇄)
        Me.Controls.Add(Me.bt메일)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb여백주기)
        Me.Controls.Add(Me.ck작업지시서)
        Me.Controls.Add(Me.bt제조처리)
        Me.Controls.Add(Me.myFp을)
        Me.Controls.Add(Me.bt중복검사)
        Me.Controls.Add(Me.dt등록일)
        Me.Controls.Add(Me.cb품목구분)
        Me.Controls.Add(Me.cb용도)
        Me.Controls.Add(Me.ck제목수정)
        Me.Controls.Add(Me.cb대분류)
        Me.Controls.Add(Me.bt제목복귀)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.myFp)
        Me.MinimizeBox = False
        Me.Name = "대용라벨_제품카드"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "대용라벨 제품카드"
        CType(Me.myFp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFp을, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myFpS을, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck제목수정 As System.Windows.Forms.CheckBox
    Friend WithEvents cb품목구분 As System.Windows.Forms.ComboBox
    Friend WithEvents cb용도 As System.Windows.Forms.ComboBox
    Friend WithEvents cb대분류 As System.Windows.Forms.ComboBox
    Friend WithEvents dt등록일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt중복검사 As System.Windows.Forms.Button
    Friend WithEvents ck작업지시서 As System.Windows.Forms.CheckBox
    Friend WithEvents myFp을 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myFpS을 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt제목복귀 As System.Windows.Forms.Button
    Friend WithEvents bt제조처리 As System.Windows.Forms.Button
    Friend WithEvents tb여백주기 As System.Windows.Forms.TextBox
    Friend WithEvents bt메일 As System.Windows.Forms.Button
    Friend WithEvents ck사진인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck메모인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
