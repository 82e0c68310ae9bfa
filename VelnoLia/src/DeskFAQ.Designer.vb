<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskFAQ
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskFAQ))
        Me.ckOR = New System.Windows.Forms.CheckBox
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.bt메모장 = New System.Windows.Forms.Button
        Me.bt파일업로드 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.lstPart = New FarPoint.Win.Spread.SheetView
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt세부내용보기 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt선택 = New System.Windows.Forms.Button
        Me.FpPart = New FarPoint.Win.Spread.FpSpread
        Me.ck내용검색 = New System.Windows.Forms.CheckBox
        Me.rd제목가나다 = New System.Windows.Forms.RadioButton
        Me.rd많이본글 = New System.Windows.Forms.RadioButton
        Me.rd최신글 = New System.Windows.Forms.RadioButton
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ckOR
        '
        Me.ckOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckOR.Location = New System.Drawing.Point(347, 302)
        Me.ckOR.Name = "ckOR"
        Me.ckOR.Size = New System.Drawing.Size(48, 16)
        Me.ckOR.TabIndex = 114
        Me.ckOR.Text = ""
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.Image = CType(resources.GetObject("bt다시읽기.Image"), System.Drawing.Image)
        Me.bt다시읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시읽기.Location = New System.Drawing.Point(143, 302)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(23, 32)
        Me.bt다시읽기.TabIndex = 113
        '
        'bt메모장
        '
        Me.bt메모장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메모장.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메모장.Location = New System.Drawing.Point(605, 302)
        Me.bt메모장.Name = "bt메모장"
        Me.bt메모장.Size = New System.Drawing.Size(53, 32)
        Me.bt메모장.TabIndex = 111
        Me.bt메모장.Text = ""
        '
        'bt파일업로드
        '
        Me.bt파일업로드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt파일업로드.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt파일업로드.Location = New System.Drawing.Point(553, 302)
        Me.bt파일업로드.Name = "bt파일업로드"
        Me.bt파일업로드.Size = New System.Drawing.Size(53, 32)
        Me.bt파일업로드.TabIndex = 110
        Me.bt파일업로드.Text = ""
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(501, 302)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(53, 32)
        Me.bt삭제.TabIndex = 109
        Me.bt삭제.Text = ""
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(449, 302)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(53, 32)
        Me.bt수정.TabIndex = 108
        Me.bt수정.Text = ""
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(397, 302)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(53, 32)
        Me.bt추가.TabIndex = 107
        Me.bt추가.Text = ""
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(709, 302)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(53, 32)
        Me.bt취소.TabIndex = 106
        Me.bt취소.Text = ""
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(115, 302)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(25, 32)
        Me.bt검색.TabIndex = 105
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = ""
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 2
        Me.lstPart.RowCount = 10
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.lstPart.Columns.Get(0).Width = 1.0!
        Me.lstPart.Columns.Get(1).Label = ""
        Me.lstPart.Columns.Get(1).Width = 159.0!
        Me.lstPart.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lstPart.DefaultStyle.Locked = False
        Me.lstPart.DefaultStyle.Parent = "DataAreaDefault"
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(8, 304)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(101, 21)
        Me.tb검색.TabIndex = 101
        '
        'bt세부내용보기
        '
        Me.bt세부내용보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt세부내용보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부내용보기.Location = New System.Drawing.Point(657, 302)
        Me.bt세부내용보기.Name = "bt세부내용보기"
        Me.bt세부내용보기.Size = New System.Drawing.Size(53, 32)
        Me.bt세부내용보기.TabIndex = 104
        Me.bt세부내용보기.Text = ""
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(144, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(670, 292)
        Me.fp.TabIndex = 102
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt선택.Location = New System.Drawing.Point(761, 302)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(53, 32)
        Me.bt선택.TabIndex = 103
        Me.bt선택.Text = ""
        Me.bt선택.UseVisualStyleBackColor = False
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpPart.Location = New System.Drawing.Point(0, 4)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(144, 292)
        Me.FpPart.TabIndex = 112
        '
        'ck내용검색
        '
        Me.ck내용검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck내용검색.Location = New System.Drawing.Point(347, 317)
        Me.ck내용검색.Name = "ck내용검색"
        Me.ck내용검색.Size = New System.Drawing.Size(48, 16)
        Me.ck내용검색.TabIndex = 115
        Me.ck내용검색.Text = ""
        '
        'rd제목가나다
        '
        Me.rd제목가나다.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd제목가나다.Location = New System.Drawing.Point(283, 306)
        Me.rd제목가나다.Name = "rd제목가나다"
        Me.rd제목가나다.Size = New System.Drawing.Size(62, 24)
        Me.rd제목가나다.TabIndex = 118
        Me.rd제목가나다.Text = ""
        '
        'rd많이본글
        '
        Me.rd많이본글.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd많이본글.Location = New System.Drawing.Point(226, 306)
        Me.rd많이본글.Name = "rd많이본글"
        Me.rd많이본글.Size = New System.Drawing.Size(51, 24)
        Me.rd많이본글.TabIndex = 117
        Me.rd많이본글.Text = ""
        '
        'rd최신글
        '
        Me.rd최신글.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd최신글.Location = New System.Drawing.Point(172, 306)
        Me.rd최신글.Name = "rd최신글"
        Me.rd최신글.Size = New System.Drawing.Size(48, 24)
        Me.rd최신글.TabIndex = 116
        Me.rd최신글.Text = ""
        '
        'DeskFAQ
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(814, 338)
        Me.Controls.Add(Me.rd제목가나다)
        Me.Controls.Add(Me.rd많이본글)
        Me.Controls.Add(Me.rd최신글)
        Me.Controls.Add(Me.ck내용검색)
        Me.Controls.Add(Me.bt메모장)
        Me.Controls.Add(Me.bt파일업로드)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt추가)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt세부내용보기)
        Me.Controls.Add(Me.bt선택)
        Me.Controls.Add(Me.FpPart)
        Me.Controls.Add(Me.ckOR)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.fp)
        Me.MinimumSize = New System.Drawing.Size(830, 376)
        Me.Name = "DeskFAQ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ckOR As System.Windows.Forms.CheckBox
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents bt메모장 As System.Windows.Forms.Button
    Friend WithEvents bt파일업로드 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt세부내용보기 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt선택 As System.Windows.Forms.Button
    Friend WithEvents ck내용검색 As System.Windows.Forms.CheckBox
    Friend WithEvents rd제목가나다 As System.Windows.Forms.RadioButton
    Friend WithEvents rd많이본글 As System.Windows.Forms.RadioButton
    Friend WithEvents rd최신글 As System.Windows.Forms.RadioButton
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
End Class
