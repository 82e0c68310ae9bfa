Partial Class DeskWinFaq
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskWinFaq))
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.lstPart = New FarPoint.Win.Spread.SheetView
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt세부내용보기 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.bt선택 = New System.Windows.Forms.Button
        Me.FpPart = New FarPoint.Win.Spread.FpSpread
        Me.ckOR = New System.Windows.Forms.CheckBox
        Me.bt다시읽기 = New System.Windows.Forms.Button
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(728, 530)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(64, 32)
        Me.bt취소.TabIndex = 120
        Me.bt취소.Text = ""
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(144, 530)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(96, 32)
        Me.bt검색.TabIndex = 119
        Me.bt검색.Text = ""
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
        CType(Me.lstPart.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(8, 532)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(128, 21)
        Me.tb검색.TabIndex = 115
        '
        'bt세부내용보기
        '
        Me.bt세부내용보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt세부내용보기.Image = CType(resources.GetObject("bt세부내용보기.Image"), System.Drawing.Image)
        Me.bt세부내용보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부내용보기.Location = New System.Drawing.Point(658, 530)
        Me.bt세부내용보기.Name = "bt세부내용보기"
        Me.bt세부내용보기.Size = New System.Drawing.Size(64, 32)
        Me.bt세부내용보기.TabIndex = 118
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
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(718, 520)
        Me.fp.TabIndex = 116
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택.Image = CType(resources.GetObject("bt선택.Image"), System.Drawing.Image)
        Me.bt선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt선택.Location = New System.Drawing.Point(798, 530)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(64, 32)
        Me.bt선택.TabIndex = 117
        Me.bt선택.Text = ""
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
        Me.FpPart.Size = New System.Drawing.Size(144, 520)
        Me.FpPart.TabIndex = 126
        '
        'ckOR
        '
        Me.ckOR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckOR.Location = New System.Drawing.Point(320, 532)
        Me.ckOR.Name = "ckOR"
        Me.ckOR.Size = New System.Drawing.Size(48, 24)
        Me.ckOR.TabIndex = 128
        Me.ckOR.Text = ""
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.Location = New System.Drawing.Point(248, 530)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(64, 32)
        Me.bt다시읽기.TabIndex = 127
        Me.bt다시읽기.Text = ""
        '
        'DeskWinFaq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(862, 566)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt세부내용보기)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt선택)
        Me.Controls.Add(Me.FpPart)
        Me.Controls.Add(Me.ckOR)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Name = "DeskWinFaq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt세부내용보기 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt선택 As System.Windows.Forms.Button
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ckOR As System.Windows.Forms.CheckBox
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button

End Class
