<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Desk직원게시판
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk직원게시판))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt메모장 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.lstPart = New FarPoint.Win.Spread.SheetView
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.bt파일업로드 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt세부내용보기 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.FpPart = New FarPoint.Win.Spread.FpSpread
        Me.bt직원용메뉴 = New System.Windows.Forms.Button
        Me.btQnA = New System.Windows.Forms.Button
        Me.Timer_1min = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tb읽는량 = New System.Windows.Forms.TextBox
        Me.bt더보기 = New System.Windows.Forms.Button
        Me.Timer_50ms = New System.Windows.Forms.Timer(Me.components)
        Me.bt직게올리는법 = New System.Windows.Forms.Button
        Me.FP공지사항 = New FarPoint.Win.Spread.FpSpread
        Me.FP공지사항S = New FarPoint.Win.Spread.SheetView
        Me.ck자동갱신 = New System.Windows.Forms.CheckBox
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)

        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FP공지사항, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FP공지사항S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt메모장
        '
        Me.bt메모장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메모장.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메모장.Image = CType(resources.GetObject("bt메모장.Image"), System.Drawing.Image)
        Me.bt메모장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메모장.Location = New System.Drawing.Point(806, 443)
        Me.bt메모장.Name = "bt메모장"
        Me.bt메모장.Size = New System.Drawing.Size(65, 32)
        Me.bt메모장.TabIndex = 110
        Me.bt메모장.Text = " 메모장"
        Me.bt메모장.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(686, 443)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(55, 32)
        Me.bt삭제.TabIndex = 108
        Me.bt삭제.Text = " 삭제"
        Me.bt삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(631, 443)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(55, 32)
        Me.bt수정.TabIndex = 107
        Me.bt수정.Text = " 수정"
        Me.bt수정.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '  Initialize the sheet's dimensions.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = "Part"
        '  Initialize the sheet's dimensions.
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 2
        Me.lstPart.RowCount = 10
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).Value = "Part"
        Me.lstPart.Columns.Get(0).Width = 1.0!
        Me.lstPart.Columns.Get(1).Label = "Part"
        Me.lstPart.Columns.Get(1).Width = 159.0!
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.Image = CType(resources.GetObject("bt다시읽기.Image"), System.Drawing.Image)
        Me.bt다시읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시읽기.Location = New System.Drawing.Point(351, 443)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(53, 32)
        Me.bt다시읽기.TabIndex = 112
        Me.bt다시읽기.Text = " 새로고침"
        Me.bt다시읽기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt파일업로드
        '
        Me.bt파일업로드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt파일업로드.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt파일업로드.Image = CType(resources.GetObject("bt파일업로드.Image"), System.Drawing.Image)
        Me.bt파일업로드.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt파일업로드.Location = New System.Drawing.Point(741, 443)
        Me.bt파일업로드.Name = "bt파일업로드"
        Me.bt파일업로드.Size = New System.Drawing.Size(65, 32)
        Me.bt파일업로드.TabIndex = 109
        Me.bt파일업로드.Text = " 파일업로드"
        Me.bt파일업로드.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(576, 443)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(55, 32)
        Me.bt추가.TabIndex = 106
        Me.bt추가.Text = " 추가"
        Me.bt추가.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(144, 443)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(96, 32)
        Me.bt검색.TabIndex = 104
        Me.bt검색.Text = "  재검색(&E)"
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(8, 447)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(128, 21)
        Me.tb검색.TabIndex = 100
        '
        'bt세부내용보기
        '
        Me.bt세부내용보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt세부내용보기.Image = CType(resources.GetObject("bt세부내용보기.Image"), System.Drawing.Image)
        Me.bt세부내용보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부내용보기.Location = New System.Drawing.Point(872, 443)
        Me.bt세부내용보기.Name = "bt세부내용보기"
        Me.bt세부내용보기.Size = New System.Drawing.Size(55, 32)
        Me.bt세부내용보기.TabIndex = 103
        Me.bt세부내용보기.Text = " 상세"
        Me.bt세부내용보기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fp
        '
        Me.fp.AccessibleDescription = "s공지보다 아래"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(144, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(785, 328)
        Me.fp.TabIndex = 101
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = "Part"
        Me.FpPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpPart.Location = New System.Drawing.Point(0, 38)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(144, 399)
        Me.FpPart.TabIndex = 111
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'bt직원용메뉴
        '
        Me.bt직원용메뉴.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt직원용메뉴.Image = CType(resources.GetObject("bt직원용메뉴.Image"), System.Drawing.Image)
        Me.bt직원용메뉴.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt직원용메뉴.Location = New System.Drawing.Point(241, 443)
        Me.bt직원용메뉴.Name = "bt직원용메뉴"
        Me.bt직원용메뉴.Size = New System.Drawing.Size(55, 32)
        Me.bt직원용메뉴.TabIndex = 113
        Me.bt직원용메뉴.Text = " 메뉴"
        Me.bt직원용메뉴.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btQnA
        '
        Me.btQnA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btQnA.Image = CType(resources.GetObject("btQnA.Image"), System.Drawing.Image)
        Me.btQnA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btQnA.Location = New System.Drawing.Point(296, 443)
        Me.btQnA.Name = "btQnA"
        Me.btQnA.Size = New System.Drawing.Size(55, 32)
        Me.btQnA.TabIndex = 114
        Me.btQnA.Text = " Q&A"
        Me.btQnA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer_1min
        '
        Me.Timer_1min.Enabled = True
        Me.Timer_1min.Interval = 60000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'tb읽는량
        '
        Me.tb읽는량.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb읽는량.BackColor = System.Drawing.SystemColors.Window
        Me.tb읽는량.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb읽는량.Location = New System.Drawing.Point(409, 450)
        Me.tb읽는량.Name = "tb읽는량"
        Me.tb읽는량.Size = New System.Drawing.Size(36, 21)
        Me.tb읽는량.TabIndex = 115
        Me.tb읽는량.Text = "200"
        '
        'bt더보기
        '
        Me.bt더보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt더보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt더보기.Location = New System.Drawing.Point(864, 404)
        Me.bt더보기.Name = "bt더보기"
        Me.bt더보기.Size = New System.Drawing.Size(64, 32)
        Me.bt더보기.TabIndex = 116
        Me.bt더보기.Text = "더보기"
        Me.bt더보기.Visible = False
        '
        'Timer_50ms
        '
        Me.Timer_50ms.Enabled = True
        Me.Timer_50ms.Interval = 50
        '
        'bt직게올리는법
        '
        Me.bt직게올리는법.Image = CType(resources.GetObject("bt직게올리는법.Image"), System.Drawing.Image)
        Me.bt직게올리는법.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt직게올리는법.Location = New System.Drawing.Point(3, 3)
        Me.bt직게올리는법.Name = "bt직게올리는법"
        Me.bt직게올리는법.Size = New System.Drawing.Size(138, 32)
        Me.bt직게올리는법.TabIndex = 117
        Me.bt직게올리는법.Text = "[직게] CI2000"
        Me.bt직게올리는법.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FP공지사항
        '
        Me.FP공지사항.AccessibleDescription = "s공지보다 아래"
        Me.FP공지사항.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FP공지사항.BackColor = System.Drawing.Color.AntiqueWhite
        Me.FP공지사항.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FP공지사항.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FP공지사항.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FP공지사항.Location = New System.Drawing.Point(144, 333)
        Me.FP공지사항.Name = "FP공지사항"
        Me.FP공지사항.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.FP공지사항.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FP공지사항S})
        Me.FP공지사항.Size = New System.Drawing.Size(785, 103)
        Me.FP공지사항.TabIndex = 118
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FP공지사항.TextTipAppearance = TipAppearance3
        Me.FP공지사항.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FP공지사항S
        '
        Me.FP공지사항S.Reset()
        Me.FP공지사항S.SheetName = "Sheet1"
        '  Initialize the sheet's dimensions.
        Me.FP공지사항S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FP공지사항S.ColumnCount = 8
        Me.FP공지사항S.RowCount = 10
        Me.FP공지사항S.AutoUpdateNotes = True
        Me.FP공지사항S.RowHeader.Columns.Default.Resizable = False
        Me.FP공지사항S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck자동갱신
        '
        Me.ck자동갱신.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck자동갱신.AutoSize = True
        Me.ck자동갱신.Location = New System.Drawing.Point(451, 452)
        Me.ck자동갱신.Name = "ck자동갱신"
        Me.ck자동갱신.Size = New System.Drawing.Size(72, 16)
        Me.ck자동갱신.TabIndex = 119
        Me.ck자동갱신.Text = "자동갱신"
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'Desk직원게시판
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(929, 480)
        Me.Controls.Add(Me.ck자동갱신)
        Me.Controls.Add(Me.bt직게올리는법)
        Me.Controls.Add(Me.bt더보기)
        Me.Controls.Add(Me.tb읽는량)
        Me.Controls.Add(Me.btQnA)
        Me.Controls.Add(Me.bt직원용메뉴)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.bt파일업로드)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt세부내용보기)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.FpPart)
        Me.Controls.Add(Me.bt메모장)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.FP공지사항)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(689, 313)
        Me.Name = "Desk직원게시판"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "직원게시판"
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FP공지사항, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FP공지사항S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt메모장 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents bt파일업로드 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt세부내용보기 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt직원용메뉴 As System.Windows.Forms.Button
    Friend WithEvents btQnA As System.Windows.Forms.Button
    Friend WithEvents Timer_1min As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents tb읽는량 As System.Windows.Forms.TextBox
    Friend WithEvents bt더보기 As System.Windows.Forms.Button
    Friend WithEvents Timer_50ms As System.Windows.Forms.Timer
    Friend WithEvents bt직게올리는법 As System.Windows.Forms.Button
    Friend WithEvents FP공지사항 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FP공지사항S As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck자동갱신 As System.Windows.Forms.CheckBox
    Friend WithEvents tm1000ms컨트롤 As System.Windows.Forms.Timer
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
End Class
